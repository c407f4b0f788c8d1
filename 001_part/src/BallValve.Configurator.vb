Option Explicit On

Imports Engine
Imports CalsaNexInterfaces
Imports System.IO

''' <summary>
''' Builds a one-page configuration wizard for a manual ball valve and keeps its output values
''' consistent whenever any field changes. The constructor creates the page, a hidden group of
''' interface values and a visible options group, pairing most fields with an editing control. It
''' then assigns defaults and wires the handlers last. Me_OnChildValueChanged is the central step:
''' it derives xAllowFunctionality from xFunctionality and maps the chosen flow direction to
''' xMPCFlowDirection and xTopPort. Unless IsCustom is set, it also writes the fixed part number,
''' description and supplier, with a suffix chosen by the seal. IsCustom_ValueChanged clears those
''' three text fields when the user switches to a custom valve, so they can be typed in.
''' </summary>
Public Class BallValveClass
	Inherits ConfiguratorProject

	'Pages
	Public WithEvents xPageOptions As ConfiguratorPage
	''' <summary>
	''' Wraps xPageOptions, so the page must already exist when this control is constructed; the
	''' same parent-first rule holds for every group, field and control below.
	''' </summary>
	Public WithEvents xPageOptionsControl As XPage
	Public WithEvents InterfaceFieldsGroup As ConfiguratorGroup
	Public WithEvents xFunctionality As IntegerField
	Public WithEvents xFunctionalityControl As XTextBox
	''' <summary>
	''' Derived rather than entered: Me_OnChildValueChanged overwrites it from xFunctionality on
	''' every field change, so any value set elsewhere lasts only until the next change.
	''' </summary>
	Public WithEvents xAllowFunctionality As BooleanField
	Public WithEvents xAllowFunctionalityControl As XCheckBox
	''' <summary>
	''' Given range 0 to 4 and default 3 in the constructor; nothing else in this class reads or
	''' writes it afterwards.
	''' </summary>
	Public WithEvents xActuator As IntegerField
	Public WithEvents xActuatorControl As XTextBox
	''' <summary>
	''' Written only by Me_OnChildValueChanged, from FlowDirection when the iso check passes and
	''' reset to Empty otherwise.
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
	Public WithEvents xIsControlComponentControl As XCheckBox
	''' <summary>
	''' Fields declared without a matching control (xIOFitting, xTopPort, xAdapterID, xSWName,
	''' xPathName, xWeight, xVolume, xCv) hold values only and have no editor on the page.
	''' </summary>
	Public WithEvents xIOFitting As IntegerField
	Public WithEvents xTopPort As IntegerField
	Public WithEvents xAdapterID As TextField
	Public WithEvents xSWName As TextField
	Public WithEvents xACADName As TextField
	Public WithEvents xACADNameControl As XTextBox
	Public WithEvents xPathName As TextField
	''' <summary>
	''' Weight, volume and xCv are fixed constants assigned once in the constructor; no handler here
	''' recomputes them from the options.
	''' </summary>
	Public WithEvents xWeight As DoubleField
	Public WithEvents xVolume As DoubleField
	Public WithEvents xCv As DoubleField
	Public WithEvents OptionsGroup As ConfiguratorGroup
	''' <summary>
	''' Visible choice limited to two list entries; Me_OnChildValueChanged turns it into
	''' xMPCFlowDirection and xTopPort and hides it when the iso check fails.
	''' </summary>
	Public WithEvents FlowDirection As TextField
	Public WithEvents FlowDirectionControl As XCardBox
	''' <summary>
	''' Shown only while IsCustom is False; its value decides whether the part number and
	''' description get a suffix.
	''' </summary>
	Public WithEvents SidePlugSeal As TextField
	Public WithEvents SidePlugSealControl As XComboBox
	''' <summary>
	''' Enabled for typing only while IsCustom is True; otherwise every field change overwrites it
	''' with the fixed part number.
	''' </summary>
	Public WithEvents xPN As TextField
	Public WithEvents xPNControl As XTextBox
	Public WithEvents xDescription As TextField
	Public WithEvents xDescriptionControl As XMultilineTextBox
	Public WithEvents xSupplier As TextField
	Public WithEvents xSupplierControl As XTextBox

	''' <summary>
	''' Switches between the fixed catalogue values and user-entered ones; both
	''' IsCustom_ValueChanged and Me_OnChildValueChanged branch on it.
	''' </summary>
	Public WithEvents IsCustom As BooleanField
	Public WithEvents IsCustomControl As XCheckBox

	''' <summary>
	''' Creates the page, then groups, then fields and controls, since each constructor takes its
	''' parent object. It next assigns captions, ranges and defaults, and attaches the handlers only
	''' at the end.
	''' </summary>
	Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
		MyBase.New(parentConfigurator, path, owningApp, name)

		'================================================
		'BEGIN GENERATED CODE SECTION: Fields
		'================================================

		'Add pages
		xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
		xPageOptionsControl = New XPage(xPageOptions)

		'Add groups
		InterfaceFieldsGroup = New ConfiguratorGroup(xPageOptions, "InterfaceFieldsGroup")

		'Add fields
		xFunctionality = New IntegerField(InterfaceFieldsGroup, "xFunctionality")
		xFunctionalityControl = New XTextBox(xFunctionality)
		xAllowFunctionality = New BooleanField(InterfaceFieldsGroup, "xAllowFunctionality")
		xAllowFunctionalityControl = New XCheckBox(xAllowFunctionality)
		xActuator = New IntegerField(InterfaceFieldsGroup, "xActuator")
		xActuatorControl = New XTextBox(xActuator)
		xMPCFlowDirection = New IntegerField(InterfaceFieldsGroup, "xMPCFlowDirection")
		xMPCFlowDirectionControl = New XTextBox(xMPCFlowDirection)
		xNormallyOpen = New BooleanField(InterfaceFieldsGroup, "xNormallyOpen")
		xNormallyOpenControl = New XCheckBox(xNormallyOpen)
		xCommonPort = New IntegerField(InterfaceFieldsGroup, "xCommonPort")
		xCommonPortControl = New XTextBox(xCommonPort)
		xControlPort = New IntegerField(InterfaceFieldsGroup, "xControlPort")
		xControlPortControl = New XTextBox(xControlPort)
		xTitle = New TextField(InterfaceFieldsGroup, "xTitle")
		xTitleControl = New XTextBox(xTitle)
		xSymbolName = New TextField(InterfaceFieldsGroup, "xSymbolName")
		xSymbolNameControl = New XTextBox(xSymbolName)
		xIsControlComponent = New BooleanField(InterfaceFieldsGroup, "xIsControlComponent")
		xIsControlComponentControl = New XCheckBox(xIsControlComponent)
		xIOFitting = New IntegerField(InterfaceFieldsGroup, "xIOFitting")
		xTopPort = New IntegerField(InterfaceFieldsGroup, "xTopPort")
		xAdapterID = New TextField(InterfaceFieldsGroup, "xAdapterID")
		xSWName = New TextField(InterfaceFieldsGroup, "xSWName")
		xACADName = New TextField(InterfaceFieldsGroup, "xACADName")
		xACADNameControl = New XTextBox(xACADName)
		xPathName = New TextField(InterfaceFieldsGroup, "xPathName")
		xWeight = New DoubleField(InterfaceFieldsGroup, "xWeight")
		xVolume = New DoubleField(InterfaceFieldsGroup, "xVolume")
		xCv = New DoubleField(InterfaceFieldsGroup, "xCv")
		' Shares xPageOptions with InterfaceFieldsGroup, but it is the only one of the two left
		' visible, because InterfaceFieldsGroup.Visible is set False below.
		OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")

		'Add fields
		FlowDirection = New TextField(OptionsGroup, "FlowDirection")
		' A card box, so each list entry can show its image; the two entries and the 24-pixel
		' image height are set further down.
		FlowDirectionControl = New XCardBox(FlowDirection)
		SidePlugSeal = New TextField(OptionsGroup, "SidePlugSeal")
		SidePlugSealControl = New XComboBox(SidePlugSeal)
		xPN = New TextField(OptionsGroup, "xPN")
		xPNControl = New XTextBox(xPN)
		xDescription = New TextField(OptionsGroup, "xDescription")
		xDescriptionControl = New XMultilineTextBox(xDescription)
		xSupplier = New TextField(OptionsGroup, "xSupplier")
		xSupplierControl = New XTextBox(xSupplier)

		'Add fields
		IsCustom = New BooleanField(OptionsGroup, "IsCustom")
		' The custom checkbox sits in OptionsGroup, next to the fields it enables and clears.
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

		' The encoded strings assigned here and below are literal constants; editing the handler
		' methods in this class does not change them, and changing them does not change those
		' methods.
		EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="

		' The path keeps the <ConfiguratorDirectory> token as literal text; nothing in this
		' constructor expands it.
		Dim ReferencedAssembliesItem2 As New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
		ReferencedAssemblyPaths.Add(ReferencedAssembliesItem2)

		EncodedOnChildValueChangedCode = "J1NldCBBbGxvd0Z1bmN0aW9uYWxpdHkgbm93IHRoYXQgRnVuY3Rpb25hbGl0eSBoYXMgYmVlbiBzZXQNClNlbGVjdCBDYXNlIHhGdW5jdGlvbmFsaXR5LlZhbHVlQXNUeXBlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93Qm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd1RvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkRvd25MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbXB0eQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZERvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbmRVcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbmRMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KaWYgVXRpbHMuSXNJc28oeEZ1bmN0aW9uYWxpdHkuVmFsdWUpDQoJU2VsZWN0IENhc2UgRmxvd0RpcmVjdGlvbi5WYWx1ZUFzVGV4dA0KCQlDYXNlICJVcHN0cmVhbSINCgkJCXhNUENGbG93RGlyZWN0aW9uLlZhbHVlID0gTVBDRmxvd0RpcmVjdGlvbi5BcnJvd1VwDQoJCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLlNpZGUNCgkJQ2FzZSAiRG93bnN0cmVhbSINCgkJCXhNUENGbG93RGlyZWN0aW9uLlZhbHVlID0gTVBDRmxvd0RpcmVjdGlvbi5BcnJvd0Rvd24NCgkJCXhUb3BQb3J0LlZhbHVlID0gVG9wUG9ydFR5cGUuQ2VudGVyDQoJRW5kIFNlbGVjdA0KCUZsb3dEaXJlY3Rpb24uVmlzaWJsZSA9IHRydWUNCmVsc2UNCgl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uRW1wdHkNCglGbG93RGlyZWN0aW9uLlZpc2libGUgPSBmYWxzZQ0KZW5kIGlmDQoNCg0KDQonU2V0IEN1c3RvbSBWaXNpYmlsaXR5DQpTaWRlUGx1Z1NlYWwuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KeFBOLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeERlc2NyaXB0aW9uLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeFN1cHBsaWVyLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KDQpJZiBJc0N1c3RvbS5WYWx1ZSA9IEZhbHNlIFRoZW4gDQoNCgl4UE4uVmFsdWUgPSAiU1MtTVBDLTQyVC0yIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICJNQU5VQUwgQkFMTCBWQUxWRSwgNDJUIFNFUklFUywgMiBQT1JUIiANCgl4U3VwcGxpZXIuVmFsdWUgPSAiU1dBR0VMT0siDQoJDQoJSWYgTWUuU2lkZVBsdWdTZWFsLlZhbHVlID0gIkthbHJleiIgVGhlbg0KCQl4UE4uVmFsdWUgPSB4UE4uVmFsdWUgKyAiLUtaIg0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgS0FMUkVaIg0KCUVuZCBJZg0KDQpFbmQgSWYNCg0K"

		EncodedOnCodifyCode = "DQoNCg=="

		' PropertiesPage leads to xPageOptions, which in turn names FinishPage as its next page,
		' giving the order properties, options, finish.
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

		Dim xLocalizedCaption_xPageOptions_0 As New LanguageTag("Ball Valve Options", "eng")
		xPageOptions.LocalizedCaptions.Add(xLocalizedCaption_xPageOptions_0)
		Dim xLocalizedDescription_xPageOptions_0 As New LanguageTag("Manual ball valve opens/closes by turning a handle attached to a ball inside the valve", "eng")
		xPageOptions.LocalizedDescriptions.Add(xLocalizedDescription_xPageOptions_0)

		xPageOptions.UseCustomCaption = True
		xPageOptions.Name = "xPageOptions"
		xPageOptions.EncodedOnLoadPageCode = "DQo="
		xPageOptions.NextPageName = "FinishPage"
		xPageOptions.Index = 2

		' Hides the whole interface group, so its fields are not shown to the user even where a
		' control exists; only code changes their values.
		InterfaceFieldsGroup.Visible = False

		xFunctionality.Name = "xFunctionality"
		' The 0 to 100 range covers every value tested in Me_OnChildValueChanged, the largest of
		' which is 58.
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0
		xAllowFunctionality.Name = "xAllowFunctionality"
		xAllowFunctionality.Value = False
		xActuator.Name = "xActuator"
		xActuator.Max = 4
		xActuator.Min = 0
		xActuator.Value = 3
		xMPCFlowDirection.Name = "xMPCFlowDirection"
		' Range 0 to 2 with default 0; the first field change replaces the default through
		' Me_OnChildValueChanged.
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
		xTitle.Value = "Ball Valve"
		xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "BallValve"
		xIsControlComponent.Name = "xIsControlComponent"
		xIsControlComponent.Value = True
		xIOFitting.Name = "xIOFitting"
		xIOFitting.Max = 4
		xIOFitting.Min = 0
		xIOFitting.Value = 0
		xTopPort.Name = "xTopPort"
		' Default 0; it is written afterwards only when the iso check passes and FlowDirection
		' matches one of the two entries.
		xTopPort.Max = 2
		xTopPort.Min = 0
		xTopPort.Value = 0
		xAdapterID.Name = "xAdapterID"
		xAdapterID.Value = ""
		xSWName.Name = "xSWName"
		xSWName.Value = "BallValve.sldasm"
		xACADName.Name = "xACADName"
		xACADName.Value = "BallValve"
		xPathName.Name = "xPathName"
		xPathName.Value = "BallValvePartPath"
		xWeight.Name = "xWeight"
		xWeight.Value = 0.47
		xVolume.Name = "xVolume"
		' Precision 3 keeps all three decimals of the 0.013 default.
		xVolume.Precision = 3
		xVolume.Value = 0.013
		xCv.Name = "xCv"
		xCv.Value = 0.11
		InterfaceFieldsGroup.Name = "InterfaceFieldsGroup"

		Dim xLocalizedCaption_OptionsGroup_0 As New LanguageTag("Options", "eng")
		OptionsGroup.LocalizedCaptions.Add(xLocalizedCaption_OptionsGroup_0)
		' xItem is a scratch variable: each XComboBoxItem constructor receives the field it
		' belongs to, and the variable is overwritten immediately after.
		xItem = New XComboBoxItem(FlowDirection, "Upstream", "arrow_up_blue.png")
		xItem = New XComboBoxItem(FlowDirection, "Downstream", "arrow_down_blue.png")
		FlowDirection.Name = "FlowDirection"
		Dim xLocalizedCaption_FlowDirection_0 As New LanguageTag("Flow Direction", "eng")
		FlowDirection.LocalizedCaptions.Add(xLocalizedCaption_FlowDirection_0)
		' Keeps the value to "Upstream" or "Downstream", the only two texts the flow Select Case
		' matches; any other text would leave xMPCFlowDirection and xTopPort unchanged.
		FlowDirection.LimitToList = True
		FlowDirection.ValueListImageHeight = 24
		FlowDirection.UseCustomCaption = True
		' With this default, the first change in the iso branch sets ArrowDown and
		' TopPortType.Center.
		FlowDirection.Value = "Downstream"
		xItem = New XComboBoxItem(SidePlugSeal, "FKM", "")
		xItem = New XComboBoxItem(SidePlugSeal, "Kalrez", "")
		SidePlugSeal.Name = "SidePlugSeal"
		Dim xLocalizedDescription_SidePlugSeal_0 As New LanguageTag("Select a material for the side plug seal of the ball valve.  Default is FKM.", "eng")
		SidePlugSeal.LocalizedDescriptions.Add(xLocalizedDescription_SidePlugSeal_0)
		Dim xLocalizedCaption_SidePlugSeal_0 As New LanguageTag("Side Plug Seal", "eng")
		SidePlugSeal.LocalizedCaptions.Add(xLocalizedCaption_SidePlugSeal_0)
		SidePlugSeal.LimitToList = True
		SidePlugSeal.ValueListImageHeight = 0
		SidePlugSeal.UseCustomCaption = True
		' The default seal matches neither suffix test, so the fixed part number and description
		' start without a suffix.
		SidePlugSeal.Value = "FKM"
		' Disabled to match IsCustom's default of False; Me_OnChildValueChanged later re-derives
		' Enabled from IsCustom on every change.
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
		' Initial text only: while IsCustom is False, the first field change replaces it with the
		' upper-case supplier string written in Me_OnChildValueChanged.
		xSupplier.Value = "Swagelok"

		IsCustom.Name = "IsCustom"
		Dim xLocalizedDescription_IsCustom_0 As New LanguageTag("Select to enter a custom 3rd party Ball Valve", "eng")
		IsCustom.LocalizedDescriptions.Add(xLocalizedDescription_IsCustom_0)
		Dim xLocalizedCaption_IsCustom_0 As New LanguageTag("Custom", "eng")
		IsCustom.LocalizedCaptions.Add(xLocalizedCaption_IsCustom_0)
		IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
		IsCustom.UseCustomCaption = True
		' Starting False means the page opens in fixed mode, with the seal choice visible and the
		' part number, description and supplier fields read-only.
		IsCustom.Value = False
		OptionsGroup.UseCustomCaption = True
		OptionsGroup.Name = "OptionsGroup"

		'================================================
		'END GENERATED CODE SECTION: FieldProperties
		'================================================
		AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
		' Handlers are attached only after every default has been assigned above.
		AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
		AddHandler Me.OnCodify, AddressOf Me_OnCodify
		AddHandler Me.OnChildValueChanged, AddressOf Me_OnChildValueChanged
		' Cleared as the last step, after every field, property and handler is in place.
		Initializing = False
	End Sub


	'Insert code that should run when a field in your configurator has changed.  A common use is to set the value of your output fields.
	Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
		' Only the switch to custom clears the three fields. The cleared values persist, because
		' Me_OnChildValueChanged writes these fields only while IsCustom is False. Switching back
		' to False needs no work here, since that handler refills them.
		If IsCustom.Value = True Then
			xPN.Value = ""
			xDescription.Value = ""
			xSupplier.Value = ""
		End If
	End Sub

	''' <summary>
	''' Empty body; it exists only as the target of the OnLoadPage handler attached in the
	''' constructor.
	''' </summary>
	Public Sub xPageOptions_OnLoadPage()


	End Sub
#Region "After Codify Script"
	''' <summary>
	''' Empty body attached to OnCodify, so codifying runs no extra work from this class.
	''' </summary>
	Sub Me_OnCodify()

	End Sub

	''' <summary>
	''' Runs after any child field changes and recomputes every derived value from the current
	''' inputs, not from oldValue or newValue. Calling it repeatedly therefore gives the same
	''' result. For example, a non-custom valve with the "Kalrez" seal and FlowDirection "Upstream"
	''' ends with the suffixed part number and, if the iso check passes, ArrowUp with a side top
	''' port.
	''' </summary>
	Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)

		' Values 1, 2, 8, 9, 10, 13, 14, 15, 18, 19, 20, 23, 24 and 25 set True. Every other
		' value, listed or falling to Case Else, sets False. For example, 19 gives True, while 0
		' and 58 give False. The False cases could be removed without changing the result, since
		' Case Else covers them.
		Select Case xFunctionality.ValueAsType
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
			Case Schem.DownLeft
				xAllowFunctionality.Value = False
			Case Schem.DownRight
				xAllowFunctionality.Value = False
			Case Schem.DownThru
				xAllowFunctionality.Value = False
			Case Schem.Empty
				xAllowFunctionality.Value = False
			Case Schem.EndDown
				xAllowFunctionality.Value = False
			Case Schem.EndUp
				xAllowFunctionality.Value = False
			Case Schem.EndThru
				xAllowFunctionality.Value = False
			Case Schem.EndLeft
				xAllowFunctionality.Value = False
			Case Schem.EndRight
				xAllowFunctionality.Value = False
			Case Schem.IODown
				xAllowFunctionality.Value = False
			Case Schem.IOLeft
				xAllowFunctionality.Value = False
			Case Schem.IORight
				xAllowFunctionality.Value = False
			Case Schem.IOUp
				xAllowFunctionality.Value = False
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
			Case Else
				xAllowFunctionality.Value = False
		End Select


		' Utils.IsIso decides, from the raw xFunctionality value, whether flow direction applies
		' at all. Both the output fields and the visibility of the FlowDirection choice depend on
		' it.
		If Utils.IsIso(xFunctionality.Value) Then
			' Upstream pairs ArrowUp with a side top port, and Downstream pairs ArrowDown with a
			' center top port; there is no Case Else, so unmatched text writes neither field.
			Select Case FlowDirection.ValueAsText
				Case "Upstream"
					xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
					xTopPort.Value = TopPortType.Side
				Case "Downstream"
					xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
					xTopPort.Value = TopPortType.Center
			End Select
			FlowDirection.Visible = True
		Else
			' This branch writes only xMPCFlowDirection and hides the choice; xTopPort keeps
			' whatever value it last held.
			xMPCFlowDirection.Value = MPCFlowDirection.Empty
			FlowDirection.Visible = False
		End If

		'Set Custom Visibility
		SidePlugSeal.Visible = Not IsCustom.Value
		xPN.Enabled = IsCustom.Value
		xDescription.Enabled = IsCustom.Value
		xSupplier.Enabled = IsCustom.Value

		' In fixed mode the three fields are rewritten from scratch each time, so a suffix is
		' added once rather than accumulating across repeated changes.
		If IsCustom.Value = False Then

			xPN.Value = "SS-MPC-42T-2"
			xDescription.Value = "MANUAL BALL VALVE, 42T SERIES, 2 PORT"
			xSupplier.Value = "SWAGELOK"

			' Exact string comparison with the second list entry; the "FKM" default and any other
			' value leave the base texts unchanged.
			If Me.SidePlugSeal.Value = "Kalrez" Then
				' Appends "-KZ" to the base number just written, so the stored value is always the
				' base number followed by one suffix.
				xPN.Value = xPN.Value + "-KZ"
				xDescription.Value += ", KALREZ"
			End If

		End If

	End Sub


#End Region
#Region "Miscellaneous Procedures"
	'Insert code that should run when the BOM needs to refresh.
	Private Sub Me_UpdateReferencedFields() Handles Me.OnUpdateSQLs

	End Sub
#End Region


End Class
