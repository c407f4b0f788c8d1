Imports Engine
Imports CalsaNexInterfaces
''' <summary>
''' Builds a configurator project for a mass flow meter with one options page. The page holds a
''' hidden group of interface fields and a visible group of user options. The constructor creates
''' the page, the groups, the fields and their controls in parent-first order, sets every default,
''' and only then wires the page, codify and child-change events. Whenever any child value changes,
''' Me_OnChildValueChanged recomputes the derived fields from three inputs: xFunctionality drives
''' xAllowFunctionality, FlowDirection drives the arrow and symbol name, and xPositions drives the
''' part path, CAD assembly name, weight, volume and Cv. The other handlers are empty, so all
''' derived state comes from that one method.
''' </summary>
Public Class MFMClass
Inherits ConfiguratorProject
''' <summary>
''' The options page and its control; the page is the parent of both groups, so it must exist before
''' either group is built.
''' </summary>
Public WithEvents xPageOptions As ConfiguratorPage
Public WithEvents xPageOptionsControl As XPage
''' <summary>
''' Group hidden from the user (Visible is set False in the constructor) whose fields hold values
''' for code rather than for editing; most are written only by the defaults below or by
''' Me_OnChildValueChanged.
''' </summary>
Public WithEvents InterfaceFields As ConfiguratorGroup
''' <summary>
''' Input to the first Select in Me_OnChildValueChanged; bounded from 0 through 100 and starting at
''' 0, which maps to xAllowFunctionality False.
''' </summary>
Public WithEvents xFunctionality As IntegerField
Public WithEvents xFunctionalityControl As XTextBox
Public WithEvents xAllowFunctionality As BooleanField
Public WithEvents xActuator As IntegerField
Public WithEvents xActuatorControl As XTextBox
''' <summary>
''' Written from FlowDirection on every child change; its bounds are 0 to 2.
''' </summary>
Public WithEvents xMPCFlowDirection As IntegerField
Public WithEvents xMPCFlowDirectionControl As XTextBox
Public WithEvents xNormallyOpen As BooleanField
Public WithEvents xNormallyOpenControl As XCheckBox
Public WithEvents xCommonPort As IntegerField
Public WithEvents xCommonPortControl As XTextBox
Public WithEvents xControlPort As IntegerField
Public WithEvents xControlPortControl As XTextBox
Public WithEvents xTitle As TextField
Public WithEvents xTitleControl As XTextBox
Public WithEvents xSymbolName As TextField
Public WithEvents xSymbolNameControl As XTextBox
Public WithEvents xIsControlComponent As BooleanField
''' <summary>
''' Fitting, top-port and adapter fields get bounds or defaults here, but nothing in this class
''' writes them afterwards.
''' </summary>
Public WithEvents xIOFitting As IntegerField
Public WithEvents xTopPort As IntegerField
Public WithEvents xAdapterID As TextField
Public WithEvents xSWName As TextField
Public WithEvents xACADName As TextField
Public WithEvents xPathName As TextField
''' <summary>
''' Number of positions, handled as 1 to 3 by the handler; it starts at 0, so until something sets
''' it the handler takes the Case Else branch.
''' </summary>
Public WithEvents xPositions As IntegerField
''' <summary>
''' Weight, volume and Cv are always written together per position count and start at 0.
''' </summary>
Public WithEvents xWeight As DoubleField
Public WithEvents xVolume As DoubleField
Public WithEvents xCv As DoubleField
''' <summary>
''' Visible group holding the user's choices: flow direction plus free-text part number, description
''' and supplier.
''' </summary>
Public WithEvents OptionsGroup As ConfiguratorGroup
''' <summary>
''' Holds the selected item's text, which the handler compares against the exact strings Upstream
''' and Downstream.
''' </summary>
Public WithEvents FlowDirection As TextField
Public WithEvents FlowDirectionControl As XCardBox
Public WithEvents xPN As TextField
Public WithEvents xPNControl As XTextBox
Public WithEvents xDescription As TextField
Public WithEvents xDescriptionControl As XMultilineTextBox
Public WithEvents xSupplier As TextField
Public WithEvents xSupplierControl As XTextBox
''' <summary>
''' Passes the parent, path, owning app and name to the base first, then builds the object tree;
''' each field takes its group and each control takes its field, so moving a New above its parent's
''' New would pass Nothing as that parent.
''' </summary>
Public Sub New(parentConfigurator As ConfiguratorProject, path As String, owningApp As FileExtensions.KBAppEnum, name As String)
	MyBase.New(parentConfigurator, path, owningApp, name)
xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
xPageOptionsControl = New XPage(xPageOptions)
InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")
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
xIsControlComponent = New BooleanField(InterfaceFields, "xIsControlComponent")
xIOFitting = New IntegerField(InterfaceFields, "xIOFitting")
xTopPort = New IntegerField(InterfaceFields, "xTopPort")
xAdapterID = New TextField(InterfaceFields, "xAdapterID")
xSWName = New TextField(InterfaceFields, "xSWName")
xACADName = New TextField(InterfaceFields, "xACADName")
xPathName = New TextField(InterfaceFields, "xPathName")
xPositions = New IntegerField(InterfaceFields, "xPositions")
xWeight = New DoubleField(InterfaceFields, "xWeight")
xVolume = New DoubleField(InterfaceFields, "xVolume")
xCv = New DoubleField(InterfaceFields, "xCv")
OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
FlowDirection = New TextField(OptionsGroup, "FlowDirection")
FlowDirectionControl = New XCardBox(FlowDirection)
xPN = New TextField(OptionsGroup, "xPN")
xPNControl = New XTextBox(xPN)
xDescription = New TextField(OptionsGroup, "xDescription")
xDescriptionControl = New XMultilineTextBox(xDescription)
xSupplier = New TextField(OptionsGroup, "xSupplier")
xSupplierControl = New XTextBox(xSupplier)
' Declared here but filled only after FlowDirection exists; each item is created with
' FlowDirection as its owner, a caption and an icon file.
Dim FlowDirectionUpstreamItem As XComboBoxItem
Dim FlowDirectionDownstreamItem As XComboBoxItem
' Registers the same namespace the class imports at its top, together with the DLL path under the
' configurator directory.
[Imports].Add(New StringClass("CalsaNexInterfaces"))
EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))
EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5NdWx0aVBvc2l0aW9uDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KU2VsZWN0IENhc2UgRmxvd0RpcmVjdGlvbi5WYWx1ZUFzVGV4dA0KCUNhc2UgIlVwc3RyZWFtIg0KCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dVcA0KCQl4U3ltYm9sTmFtZS5WYWx1ZSA9ICJNRk0xODAiDQoJQ2FzZSAiRG93bnN0cmVhbSINCgkJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkFycm93RG93bg0KCQl4U3ltYm9sTmFtZS5WYWx1ZSA9ICJNRk0iDQpFbmQgU2VsZWN0DQoNClNlbGVjdCBDYXNlIHhQb3NpdGlvbnMuVmFsdWVBc1R5cGUNCglDYXNlIDENCgkJeFBhdGhOYW1lLlZhbHVlID0gIk1GQzFQb3NpdGlvbiINCgkJeFNXTmFtZS5WYWx1ZSA9ICJNRkMxUG9zaXRpb24uc2xkYXNtIg0KCQkNCgkJeFdlaWdodC5WYWx1ZSA9IDAuNjQwDQoJCXhWb2x1bWUuVmFsdWUgPSAwLjEwMAkJDQoJCXhDdi5WYWx1ZSA9IDAuMTANCglDYXNlIDINCgkJeFBhdGhOYW1lLlZhbHVlID0gIk1GQzJQb3NpdGlvbiINCgkJeFNXTmFtZS5WYWx1ZSA9ICJNRkMyUG9zaXRpb24uc2xkYXNtIg0KCQkNCgkJeFdlaWdodC5WYWx1ZSA9IDEuNTAwDQoJCXhWb2x1bWUuVmFsdWUgPSAwLjE1MAkJDQoJCXhDdi5WYWx1ZSA9IDAuMTANCglDYXNlIDMNCgkJeFBhdGhOYW1lLlZhbHVlID0gIk1GQzNQb3NpdGlvbiINCgkJeFNXTmFtZS5WYWx1ZSA9ICJNRkMzUG9zaXRpb24uc2xkYXNtIg0KCQkNCgkJeFdlaWdodC5WYWx1ZSA9IDMuODQwDQoJCXhWb2x1bWUuVmFsdWUgPSAwLjIwMAkJDQoJCXhDdi5WYWx1ZSA9IDAuMTANCglDYXNlIEVsc2UNCgkJeFBhdGhOYW1lLlZhbHVlID0gIiINCgkJeFNXTmFtZS5WYWx1ZSA9ICIiDQpFbmQgU2VsZWN0DQoNCg=="
EncodedOnCodifyCode = "DQoNCg=="
' Page order is chained by name: the properties page leads to xPageOptions, which leads to
' FinishPage, so these strings must match the Name values set on the pages.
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
xPageOptions.LocalizedCaptions.Add(New LanguageTag("Mass Flow Meter (MFM) Options", "eng"))
Dim xPageOptionsDescription As New LanguageTag("A Mass Flow Meter (MFM) is used to measure the flow rate of a gas or liquid.", "eng")
xPageOptions.LocalizedDescriptions.Add(xPageOptionsDescription)
xPageOptions.UseCustomCaption = True
xPageOptions.Name = "xPageOptions"
xPageOptions.EncodedOnLoadPageCode = "DQo="
xPageOptions.NextPageName = "FinishPage"
xPageOptions.Index = 2
' Hides every interface field from the user; code still sets and reads them.
InterfaceFields.Visible = False
xFunctionality.Name = "xFunctionality"
' Bounds are written as Double literals even on integer fields; every bounded field in this group
' starts at its minimum, 0.
xFunctionality.Max = 100R
xFunctionality.Min = 0R
xFunctionality.Value = 0
xAllowFunctionality.Name = "xAllowFunctionality"
xAllowFunctionality.Value = False
xActuator.Name = "xActuator"
xActuator.Max = 4R
xActuator.Min = 0R
xActuator.Value = 0
xMPCFlowDirection.Name = "xMPCFlowDirection"
xMPCFlowDirection.Max = 2R
xMPCFlowDirection.Min = 0R
xMPCFlowDirection.Value = 0
xNormallyOpen.Name = "xNormallyOpen"
xNormallyOpen.Value = False
xCommonPort.Name = "xCommonPort"
xCommonPort.Max = 2R
xCommonPort.Min = 0R
xCommonPort.Value = 0
xControlPort.Name = "xControlPort"
xControlPort.Max = 2R
xControlPort.Min = 0R
xControlPort.Value = 0
xTitle.Name = "xTitle"
' The default symbol MFM matches what the Downstream default of FlowDirection produces, so the
' first handler run leaves it unchanged.
xTitle.Value = "Mass Flow Meter"
xSymbolName.Name = "xSymbolName"
xSymbolName.Value = "MFM"
xIsControlComponent.Name = "xIsControlComponent"
xIsControlComponent.Value = False
xIOFitting.Name = "xIOFitting"
xIOFitting.Max = 4R
xIOFitting.Min = 0R
xIOFitting.Value = 0
xTopPort.Name = "xTopPort"
xTopPort.Max = 2R
xTopPort.Min = 0R
xTopPort.Value = 0
xAdapterID.Name = "xAdapterID"
xAdapterID.Value = ""
xSWName.Name = "xSWName"
xSWName.Value = ""
xACADName.Name = "xACADName"
' xACADName stays MFM; unlike xSymbolName, the handler never rewrites it.
xACADName.Value = "MFM"
xPathName.Name = "xPathName"
' This starting path does not survive the first child change: xPositions is 0, so Case Else sets
' xPathName and xSWName to empty.
xPathName.Value = "MFCPartPath"
xPositions.Name = "xPositions"
xPositions.Value = 0
xWeight.Name = "xWeight"
xWeight.Value = 0
xVolume.Name = "xVolume"
xVolume.Value = 0
xCv.Name = "xCv"
xCv.Value = 0
InterfaceFields.Name = "InterfaceFields"
Dim OptionsGroupCaption As New LanguageTag("Options", "eng")
OptionsGroup.LocalizedCaptions.Add(OptionsGroupCaption)
' These two items are the only values FlowDirection accepts, since LimitToList is set below.
FlowDirectionUpstreamItem = New XComboBoxItem(FlowDirection, "Upstream", "arrow_up_blue.png")
FlowDirectionDownstreamItem = New XComboBoxItem(FlowDirection, "Downstream", "arrow_down_blue.png")
FlowDirection.Name = "FlowDirection"
Dim FlowDirectionCaption As New LanguageTag("Flow Direction", "eng")
FlowDirection.LocalizedCaptions.Add(FlowDirectionCaption)
FlowDirection.LimitToList = True
FlowDirection.UseCustomCaption = True
' Once the handler runs, this default yields ArrowDown and the symbol MFM.
FlowDirection.Value = "Downstream"
xPN.Name = "xPN"
' Part number, description and supplier are free text with empty defaults; nothing in this class
' reads them back.
Dim xPNDescription As New LanguageTag("Enter a part number for the generic component.  The part number you enter will be used in the BOM.", "eng")
xPN.LocalizedDescriptions.Add(xPNDescription)
Dim xPNCaption As New LanguageTag("PN", "eng")
xPN.LocalizedCaptions.Add(xPNCaption)
xPN.UseCustomCaption = True
xPN.Value = ""
xDescription.Name = "xDescription"
Dim xDescriptionDescription As New LanguageTag("Enter the description for the generic component.  The description you enter will be used in the BOM.", "eng")
xDescription.LocalizedDescriptions.Add(xDescriptionDescription)
Dim xDescriptionCaption As New LanguageTag("Description", "eng")
xDescription.LocalizedCaptions.Add(xDescriptionCaption)
xDescription.UseCustomCaption = True
xDescription.Value = ""
xSupplier.Name = "xSupplier"
Dim xSupplierDescription As New LanguageTag("The supplier of the component", "eng")
xSupplier.LocalizedDescriptions.Add(xSupplierDescription)
Dim xSupplierCaption As New LanguageTag("Supplier", "eng")
xSupplier.LocalizedCaptions.Add(xSupplierCaption)
xSupplier.UseCustomCaption = True
xSupplier.Value = ""
OptionsGroup.UseCustomCaption = True
OptionsGroup.Name = "OptionsGroup"
' Handlers are attached only after all defaults are set; OnUpdateSQLs is bound instead by the
' Handles clause on Me_UpdateReferencedFields.
AddHandler Me.xPageOptions.OnLoadPage, AddressOf Me.xPageOptions_OnLoadPage
AddHandler Me.OnCodify, AddressOf Me.Me_OnCodify
AddHandler Me.OnChildValueChanged, AddressOf Me.Me_OnChildValueChanged
' Cleared as the very last step, after every field has its default and every handler is attached.
Initializing = False
End Sub
''' <summary>
''' Empty; attached to the options page's OnLoadPage event.
''' </summary>
Public Sub xPageOptions_OnLoadPage()
End Sub
''' <summary>
''' Empty; attached to OnCodify.
''' </summary>
Public Sub Me_OnCodify()
End Sub
''' <summary>
''' Ignores which field changed and its old and new values: every change re-runs all three Select
''' blocks against current values, so the derived fields reflect the latest inputs whichever field
''' triggered the call.
''' </summary>
Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
' Maps the integer to a flag through a fixed list of cases; 19 gives True and 45 gives False. A
' value with no Case, such as 99 within the 0 to 100 bounds, falls to Case Else and gives False,
' and 0 gives False explicitly.
Select Case xFunctionality.ValueAsType
Case 19
xAllowFunctionality.Value = True
Case 20
xAllowFunctionality.Value = True
Case 18
xAllowFunctionality.Value = True
Case 24
xAllowFunctionality.Value = True
Case 25
xAllowFunctionality.Value = True
Case 23
xAllowFunctionality.Value = True
Case 45
xAllowFunctionality.Value = False
Case 46
xAllowFunctionality.Value = False
Case 44
xAllowFunctionality.Value = False
Case 0
xAllowFunctionality.Value = False
Case 55
xAllowFunctionality.Value = False
Case 54
xAllowFunctionality.Value = False
Case 56
xAllowFunctionality.Value = False
Case 57
xAllowFunctionality.Value = False
Case 58
xAllowFunctionality.Value = False
Case 34
xAllowFunctionality.Value = False
Case 35
xAllowFunctionality.Value = False
Case 36
xAllowFunctionality.Value = False
Case 33
xAllowFunctionality.Value = False
Case 2
xAllowFunctionality.Value = True
Case 1
xAllowFunctionality.Value = True
Case 38
xAllowFunctionality.Value = False
Case 61
xAllowFunctionality.Value = True
Case 4
xAllowFunctionality.Value = False
Case 5
xAllowFunctionality.Value = False
Case 3
xAllowFunctionality.Value = False
Case 37
xAllowFunctionality.Value = False
Case 9
xAllowFunctionality.Value = True
Case 10
xAllowFunctionality.Value = True
Case 8
xAllowFunctionality.Value = True
Case 29
xAllowFunctionality.Value = False
Case 30
xAllowFunctionality.Value = False
Case 28
xAllowFunctionality.Value = False
Case 50
xAllowFunctionality.Value = False
Case 51
xAllowFunctionality.Value = False
Case 49
xAllowFunctionality.Value = False
Case 14
xAllowFunctionality.Value = True
Case 15
xAllowFunctionality.Value = True
Case 13
xAllowFunctionality.Value = True
Case 40
xAllowFunctionality.Value = False
Case 41
xAllowFunctionality.Value = False
Case 39
xAllowFunctionality.Value = False
Case Else
xAllowFunctionality.Value = False
End Select


' The text match is exact; if the value is neither string, no case runs and xMPCFlowDirection and
' xSymbolName keep what they had. Upstream pairs ArrowUp with the MFM180 symbol, and Downstream
' pairs ArrowDown with MFM.
Select Case FlowDirection.ValueAsText
	Case "Upstream"
		xMPCFlowDirection.Value = CalsaNexInterfaces.MPCFlowDirection.ArrowUp
		xSymbolName.Value = "MFM180"
	Case "Downstream"
		xMPCFlowDirection.Value = CalsaNexInterfaces.MPCFlowDirection.ArrowDown
		xSymbolName.Value = "MFM"
End Select

	

' Each position count sets path, CAD name, weight, volume and Cv together; for example 2 gives
' MFC2Position, MFC2Position.sldasm, 1.5, 0.15 and 0.1. Weight and volume grow with the count
' while Cv stays 0.1.
Select Case xPositions.ValueAsType
	Case 1
		xPathName.Value = "MFC1Position"
		xSWName.Value = "MFC1Position.sldasm"
		 
		xWeight.Value = 0.640
		xVolume.Value = 0.100		
		xCv.Value = 0.100
	Case 2
		xPathName.Value = "MFC2Position"
		xSWName.Value = "MFC2Position.sldasm"
		 
		xWeight.Value = 1.500
		xVolume.Value = 0.150		
		xCv.Value = 0.100
	Case 3
		xPathName.Value = "MFC3Position"
		xSWName.Value = "MFC3Position.sldasm"
		 
		xWeight.Value = 3.840
		xVolume.Value = 0.200		
		xCv.Value = 0.100
	' Any other count, including the starting 0, clears only the path and CAD name; weight, volume
	' and Cv keep their last values.
	Case Else
		xPathName.Value = ""
		xSWName.Value = ""
End Select

End Sub
''' <summary>
''' Empty handler for the base class's OnUpdateSQLs event.
''' </summary>
Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs
End Sub
End Class
