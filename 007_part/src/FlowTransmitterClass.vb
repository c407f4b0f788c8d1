Imports CalsaNexInterfaces
Imports Engine

''' <summary>
''' Defines one configurator project: the constructor builds a hidden group of interface fields and
''' a visible options group on a single options page, gives each field its initial value, and
''' attaches the event handlers. After that, every change to any child field runs
''' Me_OnChildValueChanged. It reads only the current values of xFunctionality, FlowDirection and
''' CompType. From them it rewrites xAllowFunctionality, xMPCFlowDirection, xTopPort, the visibility
''' of FlowDirection, xSymbolName, xACADName and xAdapterID. The page-load, codify and update-SQL
''' handlers have empty bodies, so all derived state comes from that one handler and the constructor
''' defaults.
''' </summary>
Public Class FlowTransmitterClass
  Inherits ConfiguratorProject

  ''' <summary>
  ''' The only page this class adds; both groups below are created with it as their parent.
  ''' </summary>
  Public WithEvents xPageOptions As ConfiguratorPage
  Public WithEvents xPageOptionsControl As Engine.XPage
  ''' <summary>
  ''' Holds the derived and fixed values that describe the component. The constructor hides the
  ''' whole group, so the user never edits these fields; only the constructor defaults and the
  ''' change handler set them.
  ''' </summary>
  Public WithEvents InterfaceFields As ConfiguratorGroup
  ''' <summary>
  ''' Integer from 0 to 100 that the change handler compares against Schem members and passes to
  ''' Utils.IsIso and Utils.IsEnd. It decides the allow flag, whether a flow direction applies, and
  ''' the transmitter's adapter.
  ''' </summary>
  Public WithEvents xFunctionality As IntegerField
  Public WithEvents xFunctionalityControl As Engine.XTextBox
  ''' <summary>
  ''' Has no control, unlike its neighbours; its value is written only by the change handler's Schem
  ''' switch.
  ''' </summary>
  Public WithEvents xAllowFunctionality As BooleanField
  Public WithEvents xActuator As IntegerField
  Public WithEvents xActuatorControl As Engine.XTextBox
  ''' <summary>
  ''' Bounded to 0..2 and written only with MPCFlowDirection members: ArrowUp, ArrowDown, or Empty
  ''' when the functionality is not iso.
  ''' </summary>
  Public WithEvents xMPCFlowDirection As IntegerField
  Public WithEvents xMPCFlowDirectionControl As Engine.XTextBox
  Public WithEvents xNormallyOpen As BooleanField
  Public WithEvents xNormallyOpenControl As Engine.XCheckBox
  Public WithEvents xCommonPort As IntegerField
  Public WithEvents xCommonPortControl As Engine.XTextBox
  Public WithEvents xControlPort As IntegerField
  Public WithEvents xControlPortControl As Engine.XTextBox
  Public WithEvents xTitle As TextField
  Public WithEvents xTitleControl As Engine.XTextBox
  Public WithEvents xSymbolName As TextField
  Public WithEvents xSymbolNameControl As Engine.XTextBox
  Public WithEvents xIsControlComponent As BooleanField
  Public WithEvents xIOFitting As IntegerField
  ''' <summary>
  ''' Bounded to 0..2; set to TopPortType.Side or Center from FlowDirection, and only while the
  ''' functionality is iso.
  ''' </summary>
  Public WithEvents xTopPort As IntegerField
  ''' <summary>
  ''' Adapter name for the transmitter; the handler sets an empty string for the two switch types.
  ''' </summary>
  Public WithEvents xAdapterID As TextField
  Public WithEvents xSWName As TextField
  Public WithEvents xACADName As TextField
  Public WithEvents xPathName As TextField
  Public WithEvents xWeight As DoubleField
  Public WithEvents xVolume As DoubleField
  Public WithEvents xCv As DoubleField
  Public WithEvents OptionsGroup As ConfiguratorGroup
  ''' <summary>
  ''' Shown as a card box whose only list values are "Upstream" and "Downstream"; the handler shows
  ''' or hides it depending on the functionality.
  ''' </summary>
  Public WithEvents FlowDirection As TextField
  Public WithEvents FlowDirectionControl As Engine.XCardBox
  ''' <summary>
  ''' Combo box limited to three exact strings, which the handler matches as text to choose the
  ''' symbol, CAD name and adapter.
  ''' </summary>
  Public WithEvents CompType As TextField
  Public WithEvents CompTypeControl As Engine.XComboBox
  Public WithEvents xPN As TextField
  Public WithEvents xPNControl As Engine.XTextBox
  Public WithEvents xDescription As TextField
  Public WithEvents xDescriptionControl As Engine.XMultilineTextBox
  Public WithEvents xSupplier As TextField
  Public WithEvents xSupplierControl As Engine.XTextBox

  ''' <summary>
  ''' Every field is created before any of its properties are set, and each field takes its parent
  ''' group while each control wraps its field. The handlers are attached only after all initial
  ''' values are assigned.
  ''' </summary>
  Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
    MyBase.New(parentConfigurator, path, owningApp, name)

    ' Built with Me as parent; both groups are then built with this page as their parent, so they
    ' appear on it.
    xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
    xPageOptionsControl = New Engine.XPage(xPageOptions)
    InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")
    xFunctionality = New IntegerField(InterfaceFields, "xFunctionality")
    xFunctionalityControl = New Engine.XTextBox(xFunctionality)
    xAllowFunctionality = New BooleanField(InterfaceFields, "xAllowFunctionality")
    xActuator = New IntegerField(InterfaceFields, "xActuator")
    xActuatorControl = New Engine.XTextBox(xActuator)
    xMPCFlowDirection = New IntegerField(InterfaceFields, "xMPCFlowDirection")
    xMPCFlowDirectionControl = New Engine.XTextBox(xMPCFlowDirection)
    xNormallyOpen = New BooleanField(InterfaceFields, "xNormallyOpen")
    xNormallyOpenControl = New Engine.XCheckBox(xNormallyOpen)
    xCommonPort = New IntegerField(InterfaceFields, "xCommonPort")
    xCommonPortControl = New Engine.XTextBox(xCommonPort)
    xControlPort = New IntegerField(InterfaceFields, "xControlPort")
    xControlPortControl = New Engine.XTextBox(xControlPort)
    xTitle = New TextField(InterfaceFields, "xTitle")
    xTitleControl = New Engine.XTextBox(xTitle)
    xSymbolName = New TextField(InterfaceFields, "xSymbolName")
    xSymbolNameControl = New Engine.XTextBox(xSymbolName)
    xIsControlComponent = New BooleanField(InterfaceFields, "xIsControlComponent")
    xIOFitting = New IntegerField(InterfaceFields, "xIOFitting")
    xTopPort = New IntegerField(InterfaceFields, "xTopPort")
    xAdapterID = New TextField(InterfaceFields, "xAdapterID")
    xSWName = New TextField(InterfaceFields, "xSWName")
    xACADName = New TextField(InterfaceFields, "xACADName")
    xPathName = New TextField(InterfaceFields, "xPathName")
    xWeight = New DoubleField(InterfaceFields, "xWeight")
    xVolume = New DoubleField(InterfaceFields, "xVolume")
    xCv = New DoubleField(InterfaceFields, "xCv")
    OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
    FlowDirection = New TextField(OptionsGroup, "FlowDirection")
    FlowDirectionControl = New Engine.XCardBox(FlowDirection)
    CompType = New TextField(OptionsGroup, "CompType")
    CompTypeControl = New Engine.XComboBox(CompType)
    xPN = New TextField(OptionsGroup, "xPN")
    xPNControl = New Engine.XTextBox(xPN)
    xDescription = New TextField(OptionsGroup, "xDescription")
    xDescriptionControl = New Engine.XMultilineTextBox(xDescription)
    xSupplier = New TextField(OptionsGroup, "xSupplier")
    xSupplierControl = New Engine.XTextBox(xSupplier)

    ' Registers the same namespace that this file imports, as a project import; the assembly that
    ' holds it is added to the referenced paths below.
    [Imports].Add(New StringClass("CalsaNexInterfaces"))

    'code for enums
    EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="

    ' Pairs with the import above: the import names the namespace, and this adds the assembly file
    ' to ReferencedAssemblyPaths.
    ReferencedAssemblyPaths.Add(New Engine.StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))

    'code to handle child value changed
    EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRW5kVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KDQonRmxvdyBEaXJlY3Rpb24NCmlmIFV0aWxzLklzSXNvKHhGdW5jdGlvbmFsaXR5LlZhbHVlKQ0KCVNlbGVjdCBDYXNlIEZsb3dEaXJlY3Rpb24uVmFsdWVBc1RleHQNCgkJQ2FzZSAiVXBzdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dVcA0KCQkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5TaWRlDQoJCUNhc2UgIkRvd25zdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dEb3duDQoJCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLkNlbnRlcg0KCUVuZCBTZWxlY3QNCglGbG93RGlyZWN0aW9uLlZpc2libGUgPSB0cnVlDQplbHNlDQoJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkVtcHR5DQoJRmxvd0RpcmVjdGlvbi5WaXNpYmxlID0gZmFsc2UNCmVuZCBpZg0KDQoNCg0KU2VsZWN0IENhc2UgQ29tcFR5cGUuVmFsdWVBc1RleHQNCglDYXNlICJGbG93IFRyYW5zbWl0dGVyIg0KCQl4U3ltYm9sTmFtZS5WYWx1ZSA9ICJGbG93VHJhbnNtaXR0ZXIiDQoJCXhBQ0FETmFtZS5WYWx1ZSA9ICJGbG93VHJhbnNtaXR0ZXIiDQoJQ2FzZSAiRmxvdyBTd2l0Y2giDQoJCXhTeW1ib2xOYW1lLlZhbHVlID0gIkZsb3dTd2l0Y2giDQoJCXhBQ0FETmFtZS5WYWx1ZSA9ICJGbG93U3dpdGNoIg0KCUNhc2UgIlByZXNzdXJlIFN3aXRjaCINCgkJeFN5bWJvbE5hbWUuVmFsdWUgPSAiUHJlc3N1cmVTd2l0Y2giDQoJCXhBQ0FETmFtZS5WYWx1ZSA9ICJQcmVzc3VyZVN3aXRjaCINCkVuZCBTZWxlY3QNCg0KJ0ZpZ3VyZSBvdXQgYWRhcHRlcg0KaWYgQ29tcFR5cGUuVmFsdWUgPSAiRmxvdyBUcmFuc21pdHRlciIgVGhlbg0KCUlmIFV0aWxzLklzRW5kKHhGdW5jdGlvbmFsaXR5LlZhbHVlKSAnaXMgMS1wb3J0DQoJCXhBZGFwdGVySUQuVmFsdWUgPSAiQWRhcHRlcjFTNCINCglFbHNlICAnMi1wb3J0DQoJCXhBZGFwdGVySUQuVmFsdWUgPSAiQWRhcHRlcjJTNCINCglFbmQgSWYNCkVsc2UNCgl4QWRhcHRlcklELlZhbHVlID0gIiINCkVuZCBJZg0K"

    ' Stored in encoded form like the other code strings; the Me_OnCodify handler attached at the
    ' end of the constructor has an empty body.
    EncodedOnCodifyCode = "DQoNCg=="

    'Set initial values of ConfiguratorPage properties
    Me.PropertiesPage.NextPageName = "xPageOptions"
    ' Only the icon file name is set for the properties page; the customer fields below all start
    ' empty except the selection.
    Me.PropertiesPage.IconFilename = "PROPERTY_32x32.png"
    ConfigurationCode.Value = ""
    Author.Value = ""
    Description.Value = ""
    ' The selection starts on "Custom..." while the customer name, ID, address and phone stay
    ' empty.
    CustomerSelection.Value = "Custom..."
    Customer.Value = ""
    CustomerID.Value = ""
    CustomerAddress.Value = ""
    CustomerPhoneNumber.Value = ""
    Note.Value = ""

    'Set initial values of ConfiguratorPage properties
    Me.FinishPage.IconFilename = "GREEN_CHECK_32.png"
    PathToResults.Value = ""
    ' Defaults to creating a configuration folder, while PathToResults starts empty.
    CreateConfigurationFolder.Value = True
    'Set the initial values of the XPage properties
    Dim xPageOptions_LocalizedCaptions_0 As New LanguageTag("Component Options", "eng")
    ' Captions are LanguageTag entries tagged "eng"; UseCustomCaption is set below so this caption
    ' is used for the page.
    Me.xPageOptions.LocalizedCaptions.Add(xPageOptions_LocalizedCaptions_0)

    Dim xPageOptions_LocalizedDescriptions_0 As New LanguageTag("A Flow Transmitter provides precise mass flow measurement", "eng")
    Me.xPageOptions.LocalizedDescriptions.Add(xPageOptions_LocalizedDescriptions_0)
    Me.xPageOptions.UseCustomCaption = True
    Me.xPageOptions.Name = "xPageOptions"
    Me.xPageOptions.EncodedOnLoadPageCode = "DQo="
    ' Together with PropertiesPage.NextPageName set to "xPageOptions", this chains the pages as
    ' properties page, then this options page, then the finish page.
    Me.xPageOptions.NextPageName = "FinishPage"
    ' Page position in the configurator's page sequence.
    Me.xPageOptions.Index = 2

    ' Hiding the group hides all interface fields at once, even those that have their own text box
    ' or check box controls.
    Me.InterfaceFields.Visible = False
    'Set the initial values of the IntegerField properties
    Me.xFunctionality.Name = "xFunctionality"
    ' The integer field's bounds are written as double literals; 0..100 limits which functionality
    ' codes can be stored.
    Me.xFunctionality.Max = 100.000000
    Me.xFunctionality.Min = 0.000000
    Me.xFunctionality.Value = 0
    'Set the initial values of the BooleanField properties
    Me.xAllowFunctionality.Name = "xAllowFunctionality"
    Me.xAllowFunctionality.Value = False
    'Set the initial values of the IntegerField properties
    Me.xActuator.Name = "xActuator"
    ' Bounded to 0..4; the change handler never reads or writes it, so it keeps this default.
    Me.xActuator.Max = 4.000000
    Me.xActuator.Min = 0.000000
    Me.xActuator.Value = 0
    'Set the initial values of the IntegerField properties
    Me.xMPCFlowDirection.Name = "xMPCFlowDirection"
    ' Matches the three MPCFlowDirection members the handler assigns; it starts at 0 before any
    ' change event runs.
    Me.xMPCFlowDirection.Max = 2.000000
    Me.xMPCFlowDirection.Min = 0.000000
    Me.xMPCFlowDirection.Value = 0
    'Set the initial values of the BooleanField properties
    Me.xNormallyOpen.Name = "xNormallyOpen"
    Me.xNormallyOpen.Value = False
    'Set the initial values of the IntegerField properties
    Me.xCommonPort.Name = "xCommonPort"
    ' Common and control ports share the 0..2 range and are not touched by the change handler.
    Me.xCommonPort.Max = 2.000000
    Me.xCommonPort.Min = 0.000000
    Me.xCommonPort.Value = 0
    'Set the initial values of the IntegerField properties
    Me.xControlPort.Name = "xControlPort"
    Me.xControlPort.Max = 2.000000
    Me.xControlPort.Min = 0.000000
    Me.xControlPort.Value = 0
    'Set the initial values of the TextField properties
    Me.xTitle.Name = "xTitle"
    ' Fixed title naming all three component types that CompType offers.
    Me.xTitle.Value = "Flow Transmitter / Flow Switch / Pressure Switch"
    'Set the initial values of the TextField properties
    Me.xSymbolName.Name = "xSymbolName"
    ' Same value the handler assigns when CompType is "Flow Transmitter", which is CompType's
    ' initial value.
    Me.xSymbolName.Value = "FlowTransmitter"
    'Set the initial values of the BooleanField properties
    Me.xIsControlComponent.Name = "xIsControlComponent"
    ' Fixed default; nothing in this class changes it.
    Me.xIsControlComponent.Value = False
    'Set the initial values of the IntegerField properties
    Me.xIOFitting.Name = "xIOFitting"
    ' Bounded to 0..4 and left at 0; the handler does not set it.
    Me.xIOFitting.Max = 4.000000
    Me.xIOFitting.Min = 0.000000
    Me.xIOFitting.Value = 0
    'Set the initial values of the IntegerField properties
    Me.xTopPort.Name = "xTopPort"
    ' Starts at 0, and the handler changes it only in the iso branch.
    Me.xTopPort.Max = 2.000000
    Me.xTopPort.Min = 0.000000
    Me.xTopPort.Value = 0
    'Set the initial values of the TextField properties
    Me.xAdapterID.Name = "xAdapterID"
    ' Same value the handler picks for a Flow Transmitter whose functionality is not an end type,
    ' so the default agrees with the default CompType until the first change.
    Me.xAdapterID.Value = "Adapter2S4"
    'Set the initial values of the TextField properties
    Me.xSWName.Name = "xSWName"
    ' The handler never changes this name or xPathName, so both keep these values for all three
    ' component types; only the symbol and ACAD names follow CompType.
    Me.xSWName.Value = "FlowSwitch.sldasm"
    'Set the initial values of the TextField properties
    Me.xACADName.Name = "xACADName"
    ' Same value as the symbol name; the handler always sets the two to the same string.
    Me.xACADName.Value = "FlowTransmitter"
    'Set the initial values of the TextField properties
    Me.xPathName.Name = "xPathName"
    Me.xPathName.Value = "FlowSwitchPartPath"
    'Set the initial values of the DoubleField properties
    Me.xWeight.Name = "xWeight"
    ' Weight, volume and Cv are fixed defaults that nothing in this class recomputes.
    Me.xWeight.Value = 0.300000
    'Set the initial values of the DoubleField properties
    Me.xVolume.Name = "xVolume"
    Me.xVolume.Value = 0.100000
    'Set the initial values of the DoubleField properties
    Me.xCv.Name = "xCv"
    Me.xCv.Value = 0.100000
    ' The group's name is assigned after its children are configured; the fields themselves were
    ' already attached to it when they were built.
    Me.InterfaceFields.Name = "InterfaceFields"
    'Set the initial values of the ConfiguratorGroup properties
    Dim OptionsGroup_LocalizedCaptions_0 As New LanguageTag("Options", "eng")
    ' Caption shown for the visible options group; UseCustomCaption is enabled near the end of the
    ' constructor.
    Me.OptionsGroup.LocalizedCaptions.Add(OptionsGroup_LocalizedCaptions_0)

    'Set the initial values of the TextField properties
    Me.FlowDirection.Visible = False
    ' Each item is built with the field it belongs to, and its local variable is never used again;
    ' the images sit beside the text in the card box.
    Dim FlowDirection_ListItem_0 As New XComboBoxItem(Me.FlowDirection, "Upstream", "arrow_up_blue.png")
    Dim FlowDirection_ListItem_1 As New XComboBoxItem(Me.FlowDirection, "Downstream", "arrow_down_blue.png")

    ' The field starts hidden and is shown only when the handler finds an iso functionality.
    Me.FlowDirection.Name = "FlowDirection"
    Dim FlowDirection_LocalizedCaptions_0 As New LanguageTag("Flow Direction", "eng")
    Me.FlowDirection.LocalizedCaptions.Add(FlowDirection_LocalizedCaptions_0)
    ' Limited to the two list values, which are exactly the two cases the handler tests; any other
    ' text would leave the direction and top port unchanged.
    Me.FlowDirection.LimitToList = True
    Me.FlowDirection.ValueListImageHeight = 24
    Me.FlowDirection.UseCustomCaption = True
    ' With "Upstream", an iso functionality gives ArrowUp and a Side top port on the first change
    ' event.
    Me.FlowDirection.Value = "Upstream"

    'Set the initial values of the TextField properties

    Dim CompType_ListItem_0 As New XComboBoxItem(Me.CompType, "Flow Transmitter", "")
    ' The three item texts must match the handler's Select Case strings exactly, including spaces
    ' and capitals.
    Dim CompType_ListItem_1 As New XComboBoxItem(Me.CompType, "Flow Switch", "")
    Dim CompType_ListItem_2 As New XComboBoxItem(Me.CompType, "Pressure Switch", "")

    Me.CompType.Name = "CompType"
    Dim CompType_LocalizedDescriptions_0 As New LanguageTag("Select the type of component", "eng")
    Me.CompType.LocalizedDescriptions.Add(CompType_LocalizedDescriptions_0)
    Dim CompType_LocalizedCaptions_0 As New LanguageTag("Type", "eng")
    Me.CompType.LocalizedCaptions.Add(CompType_LocalizedCaptions_0)
    ' Restricting CompType to the list keeps the handler's Select Case complete; any other text
    ' would keep the previous symbol and ACAD names, and its adapter would be cleared.
    Me.CompType.LimitToList = True
    Me.CompType.UseCustomCaption = True
    ' Initial type is Flow Transmitter, which the defaults of xSymbolName, xACADName and
    ' xAdapterID already match.
    Me.CompType.Value = "Flow Transmitter"
    'Set the initial values of the TextField properties
    Me.xPN.Name = "xPN"
    Dim xPN_LocalizedDescriptions_0 As New LanguageTag("Enter a part number for the generic component.  The part number you enter will be used in the BOM.", "eng")
    Me.xPN.LocalizedDescriptions.Add(xPN_LocalizedDescriptions_0)
    Dim xPN_LocalizedCaptions_0 As New LanguageTag("PN", "eng")
    Me.xPN.LocalizedCaptions.Add(xPN_LocalizedCaptions_0)
    Me.xPN.UseCustomCaption = True
    ' The part number starts empty; its description says it is used in the BOM.
    Me.xPN.Value = ""
    'Set the initial values of the TextField properties
    Me.xDescription.Name = "xDescription"
    Dim xDescription_LocalizedDescriptions_0 As New LanguageTag("Enter the description for the generic component.  The description you enter will be used in the BOM.", "eng")
    Me.xDescription.LocalizedDescriptions.Add(xDescription_LocalizedDescriptions_0)
    Dim xDescription_LocalizedCaptions_0 As New LanguageTag("Description", "eng")
    Me.xDescription.LocalizedCaptions.Add(xDescription_LocalizedCaptions_0)
    Me.xDescription.UseCustomCaption = True
    ' Free text in a multi-line box, starting empty.
    Me.xDescription.Value = ""
    'Set the initial values of the TextField properties
    Me.xSupplier.Name = "xSupplier"
    Dim xSupplier_LocalizedDescriptions_0 As New LanguageTag("The supplier of the component", "eng")
    Me.xSupplier.LocalizedDescriptions.Add(xSupplier_LocalizedDescriptions_0)
    Dim xSupplier_LocalizedCaptions_0 As New LanguageTag("Supplier", "eng")
    Me.xSupplier.LocalizedCaptions.Add(xSupplier_LocalizedCaptions_0)
    Me.xSupplier.UseCustomCaption = True
    ' Supplier starts as a fixed name and stays editable in a text box.
    Me.xSupplier.Value = "BELVOTRA"
    Me.OptionsGroup.UseCustomCaption = True
    Me.OptionsGroup.Name = "OptionsGroup"

    ' Attached after every initial value is assigned, so none of the assignments above happen
    ' while these handlers are attached.
    AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
    AddHandler OnCodify, AddressOf Me_OnCodify
    AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged
    ' Cleared as the constructor's last step, once fields, values and handlers are all in place.
    Initializing = False
  End Sub

  ''' <summary>
  ''' Empty, so loading the options page runs nothing from this class.
  ''' </summary>
  Sub xPageOptions_OnLoadPage()

  End Sub


  ''' <summary>
  ''' Empty, so codifying adds no steps from this class.
  ''' </summary>
  Sub Me_OnCodify()

  End Sub


  ''' <summary>
  ''' Ignores the sender, the changed field and the old and new values, and recomputes every derived
  ''' field from current values. The result therefore does not depend on which field changed or in
  ''' what order. For example, setting CompType to "Flow Switch" gives symbol and ACAD name
  ''' "FlowSwitch" and an empty adapter ID, whatever the functionality is.
  ''' </summary>
  Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)

    ' Allowed (True) for the Bow, End, T-top, T-bottom, Iso and IsoThru members; every other
    ' listed member and Case Else give False.
    Select Case xFunctionality.ValueAsType
      ' All six Bow variants map to True.
      Case Schem.BowBotLeft
        xAllowFunctionality.Value = True
      Case Schem.BowBotRight
        xAllowFunctionality.Value = True
      Case Schem.BowBotThru
        xAllowFunctionality.Value = True
      Case Schem.BowTopLeft
        xAllowFunctionality.Value = True
      Case Schem.BowTopRight
        xAllowFunctionality.Value = True
      Case Schem.BowTopThru
        xAllowFunctionality.Value = True
      ' The Down, IO, Purge, Spool, ThreeWay, Thru and Up families, and Empty, all map to False.
      Case Schem.DownLeft
        xAllowFunctionality.Value = False
      Case Schem.DownRight
        xAllowFunctionality.Value = False
      Case Schem.DownThru
        xAllowFunctionality.Value = False
      Case Schem.Empty
        xAllowFunctionality.Value = False
      ' All five End variants map to True.
      Case Schem.EndDown
        xAllowFunctionality.Value = True
      Case Schem.EndUp
        xAllowFunctionality.Value = True
      Case Schem.EndThru
        xAllowFunctionality.Value = True
      Case Schem.EndLeft
        xAllowFunctionality.Value = True
      Case Schem.EndRight
        xAllowFunctionality.Value = True
      Case Schem.IODown
        xAllowFunctionality.Value = False
      Case Schem.IOLeft
        xAllowFunctionality.Value = False
      Case Schem.IORight
        xAllowFunctionality.Value = False
      Case Schem.IOUp
        xAllowFunctionality.Value = False
      ' Iso and IsoThru are allowed, matching the iso branch that handles flow direction below.
      Case Schem.Iso
        xAllowFunctionality.Value = True
      Case Schem.IsoThru
        xAllowFunctionality.Value = True
      Case Schem.ManSpool
        xAllowFunctionality.Value = False
      Case Schem.PurgeLeft
        xAllowFunctionality.Value = False
      Case Schem.PurgeRight
        xAllowFunctionality.Value = False
      Case Schem.PurgeThru
        xAllowFunctionality.Value = False
      Case Schem.Spool
        xAllowFunctionality.Value = False
      Case Schem.TBotLeft
        xAllowFunctionality.Value = True
      Case Schem.TBotRight
        xAllowFunctionality.Value = True
      Case Schem.TBotThru
        xAllowFunctionality.Value = True
      Case Schem.ThreeWayLeft
        xAllowFunctionality.Value = False
      Case Schem.ThreeWayRight
        xAllowFunctionality.Value = False
      Case Schem.ThreeWayThru
        xAllowFunctionality.Value = False
      Case Schem.ThruLeft
        xAllowFunctionality.Value = False
      Case Schem.ThruRight
        xAllowFunctionality.Value = False
      Case Schem.ThruThru
        xAllowFunctionality.Value = False
      Case Schem.TTopLeft
        xAllowFunctionality.Value = True
      Case Schem.TTopRight
        xAllowFunctionality.Value = True
      Case Schem.TTopThru
        xAllowFunctionality.Value = True
      Case Schem.UpLeft
        xAllowFunctionality.Value = False
      Case Schem.UpRight
        xAllowFunctionality.Value = False
      Case Schem.UpThru
        xAllowFunctionality.Value = False
      ' Catches any stored integer in 0..100 that matches none of the listed members, so the flag
      ' is always assigned on every change.
      Case Else
        xAllowFunctionality.Value = False
    End Select

    'Flow Direction
    If Utils.IsIso(xFunctionality.Value) Then
      ' Upstream gives ArrowUp with a Side top port, and Downstream gives ArrowDown with a Center
      ' top port. Text matching neither case leaves both fields at their previous values, but the
      ' field is still made visible.
      Select Case FlowDirection.ValueAsText
        Case "Upstream"
          xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
          xTopPort.Value = TopPortType.Side
        Case "Downstream"
          xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
          xTopPort.Value = TopPortType.Center
      End Select
      ' The field is made visible only in this branch, so the user is asked for a direction only
      ' when the functionality is iso.
      FlowDirection.Visible = true
    Else
      ' Clears the direction but leaves xTopPort at whatever the iso branch last set; the hidden
      ' FlowDirection also keeps its last choice.
      xMPCFlowDirection.Value = MPCFlowDirection.Empty
      FlowDirection.Visible = false
    End If


    ' Symbol and ACAD names are always set as a pair to the type text without spaces, for example
    ' "Pressure Switch" gives "PressureSwitch".
    Select Case CompType.ValueAsText
      Case "Flow Transmitter"
        xSymbolName.Value = "FlowTransmitter"
        xACADName.Value = "FlowTransmitter"
      Case "Flow Switch"
        xSymbolName.Value = "FlowSwitch"
        xACADName.Value = "FlowSwitch"
      Case "Pressure Switch"
        xSymbolName.Value = "PressureSwitch"
        xACADName.Value = "PressureSwitch"
    End Select

    'Figure out adapter
    If CompType.Value = "Flow Transmitter" Then
      ' A one-port end type gets "Adapter1S4" and any other functionality gets "Adapter2S4". For
      ' example, a Flow Transmitter for which Utils.IsEnd returns True ends with "Adapter1S4".
      If Utils.IsEnd(xFunctionality.Value) Then '1-port
        xAdapterID.Value = "Adapter1S4"
      Else '2-port
        xAdapterID.Value = "Adapter2S4"
      End If
    Else
      ' Both switch types always end with an empty adapter ID, overwriting any transmitter adapter
      ' from an earlier change.
      xAdapterID.Value = ""
    End If


  End Sub

  ''' <summary>
  ''' Handles the base class's OnUpdateSQLs event with an empty body, so the event changes no fields
  ''' here.
  ''' </summary>
  Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

  End Sub
End Class
