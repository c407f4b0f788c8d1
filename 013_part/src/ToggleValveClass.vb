Imports Engine
Imports Engine.FileExtensions
Imports CalsaNexInterfaces
Imports System.Text.RegularExpressions
Imports System.Windows

''' <summary>
''' Configures one toggle valve as a single page with two field groups: OptionsGroup holds the
''' choices the user sees, and the hidden InterfaceFields group holds values that other tools read.
''' Me_OnChildValueChanged recomputes the derived values whenever a child field changes. It works
''' out whether the functionality is allowed and the flow direction, shows or hides the options, and
''' rebuilds the part number, description and supplier. The constructor must set every default
''' before attaching the handlers.
''' </summary>
Public Class ToggleValveClass
	Inherits ConfiguratorProject

	'Components
	Public WithEvents xPageOptions As New ConfiguratorPage(Me, "xPageOptions")
	''' <summary>
	''' Each field is built with its parent group as the first argument, and each control is built
	''' from the field it shows. Adding a field therefore means declaring it here under the right
	''' group, then setting its Name and defaults in the constructor.
	''' </summary>
	Public WithEvents xPageOptionsControl As New XPage(xPageOptions)
	''' <summary>
	''' InterfaceFields holds the values handed on for schematics and CAD. The constructor hides
	''' this group, so these values are set only by code or by their defaults, never by the user on
	''' the page.
	''' </summary>
	Public WithEvents InterfaceFields As New ConfiguratorGroup(xPageOptions, "InterfaceFields")
	Public WithEvents xFunctionality As New IntegerField(InterfaceFields, "xFunctionality")
	Public WithEvents xFunctionalityControl As New XTextBox(xFunctionality)
	Public WithEvents xAllowFunctionality As New BooleanField(InterfaceFields, "xAllowFunctionality")
	Public WithEvents xActuator As New IntegerField(InterfaceFields, "xActuator")
	Public WithEvents xActuatorControl As New XTextBox(xActuator)
	Public WithEvents xMPCFlowDirection As New IntegerField(InterfaceFields, "xMPCFlowDirection")
	Public WithEvents xMPCFlowDirectionControl As New XTextBox(xMPCFlowDirection)
	Public WithEvents xNormallyOpen As New BooleanField(InterfaceFields, "xNormallyOpen")
	Public WithEvents xNormallyOpenControl As New XCheckBox(xNormallyOpen)
	Public WithEvents xCommonPort As New IntegerField(InterfaceFields, "xCommonPort")
	Public WithEvents xCommonPortControl As New XTextBox(xCommonPort)
	Public WithEvents xControlPort As New IntegerField(InterfaceFields, "xControlPort")
	Public WithEvents xControlPortControl As New XTextBox(xControlPort)
	Public WithEvents xTitle As New TextField(InterfaceFields, "xTitle")
	Public WithEvents xTitleControl As New XTextBox(xTitle)
	Public WithEvents xSymbolName As New TextField(InterfaceFields, "xSymbolName")
	Public WithEvents xSymbolNameControl As New XTextBox(xSymbolName)
	Public WithEvents xIsControlComponent As New BooleanField(InterfaceFields, "xIsControlComponent")
	Public WithEvents xIsControlComponentControl As New XCheckBox(xIsControlComponent)
	Public WithEvents xIOFitting As New IntegerField(InterfaceFields, "xIOFitting")
	Public WithEvents xTopPort As New IntegerField(InterfaceFields, "xTopPort")
	Public WithEvents xAdapterID As New TextField(InterfaceFields, "xAdapterID")
	Public WithEvents xSWName As New TextField(InterfaceFields, "xSWName")
	Public WithEvents xACADName As New TextField(InterfaceFields, "xACADName")
	Public WithEvents xPathName As New TextField(InterfaceFields, "xPathName")
	Public WithEvents xWeight As New DoubleField(InterfaceFields, "xWeight")
	Public WithEvents xVolume As New DoubleField(InterfaceFields, "xVolume")
	Public WithEvents xCv As New DoubleField(InterfaceFields, "xCv")
	''' <summary>
	''' OptionsGroup holds the fields the user edits. The part number, description and supplier also
	''' sit here, but they stay read-only unless IsCustom is True.
	''' </summary>
	Public WithEvents OptionsGroup As New ConfiguratorGroup(xPageOptions, "OptionsGroup")
	Public WithEvents FlowDirection As New TextField(OptionsGroup, "FlowDirection")
	Public WithEvents FlowDirectionControl As New XCardBox(FlowDirection)
	Public WithEvents HandlePositioner As New BooleanField(OptionsGroup, "HandlePositioner")
	Public WithEvents HandlePositionerControl As New XCheckBox(HandlePositioner)
	Public WithEvents SpringReturn As New BooleanField(OptionsGroup, "SpringReturn")
	Public WithEvents SpringReturnControl As New XCheckBox(SpringReturn)
	Public WithEvents HandleColor As New TextField(OptionsGroup, "HandleColor")
	Public WithEvents HandleColorControl As New XComboBox(HandleColor)
	Public WithEvents SealMaterial As New TextField(OptionsGroup, "SealMaterial")
	Public WithEvents SealMaterialControl As New XComboBox(SealMaterial)
	Public WithEvents xPN As New TextField(OptionsGroup, "xPN")
	Public WithEvents xPNControl As New XTextBox(xPN)
	Public WithEvents xDescription As New TextField(OptionsGroup, "xDescription")
	Public WithEvents xDescriptionControl As New XMultilineTextBox(xDescription)
	Public WithEvents xSupplier As New TextField(OptionsGroup, "xSupplier")
	Public WithEvents xSupplierControl As New XTextBox(xSupplier)
	Public WithEvents IsCustom As New BooleanField(OptionsGroup, "IsCustom")
	Public WithEvents IsCustomControl As New XCheckBox(IsCustom)

	''' <summary>
	''' Sets up the whole page in a fixed order: references and code properties, then project
	''' properties, then page, field and group defaults, and event handlers last. Because the
	''' handlers are attached after the defaults are assigned, those assignments do not reach the
	''' methods below through these subscriptions.
	''' </summary>
	Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As KBAppEnum, ByVal name As String)
		MyBase.New(parentConfigurator, path, owningApp, name)
		
		'References
		Dim importItem As New StringClass("CalsaNexInterfaces")
		' Registers the interfaces namespace by name, alongside the assembly reference below, so
		' that names such as Schem, MPCFlowDirection, TopPortType and Utils resolve.
		[Imports].Add(importItem)
		
		' This is opaque encoded text kept as a separate property value. Editing the methods of
		' this class does not change it, and it cannot be edited here as plain source.
		EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
		
		' The assembly path starts with the <ConfiguratorDirectory> token rather than a fixed
		' folder, so it depends on where that directory is at run time.
		ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))
		
		' These encoded strings are stored apart from the plain methods Me_OnChildValueChanged and
		' Me_OnCodify. Changing one does not change the other.
		EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KDQonRmxvdyBEaXJlY3Rpb24NCmlmIFV0aWxzLklzSXNvKHhGdW5jdGlvbmFsaXR5LlZhbHVlKQ0KCVNlbGVjdCBDYXNlIEZsb3dEaXJlY3Rpb24uVmFsdWVBc1RleHQNCgkJQ2FzZSAiVXBzdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dVcA0KCQkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5TaWRlDQoJCUNhc2UgIkRvd25zdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dEb3duDQoJCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLkNlbnRlcg0KCUVuZCBTZWxlY3QNCglGbG93RGlyZWN0aW9uLlZpc2libGUgPSB0cnVlDQplbHNlDQoJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkVtcHR5DQoJRmxvd0RpcmVjdGlvbi5WaXNpYmxlID0gZmFsc2UNCmVuZCBpZg0KDQoNCg0KJ1NldCBDdXN0b20gVmlzaWJpbGl0eQ0KSGFuZGxlUG9zaXRpb25lci5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQpTcHJpbmdSZXR1cm4uVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KSGFuZGxlQ29sb3IuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KU2VhbE1hdGVyaWFsLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUgDQp4UE4uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4RGVzY3JpcHRpb24uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4U3VwcGxpZXIuRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQoNCklmIElzQ3VzdG9tLlZhbHVlID0gRmFsc2UgVGhlbiANCgkNCgknYnVpbGQgUE4gYW5kIGRlc2NyaXB0aW9uDQoJeERlc2NyaXB0aW9uLlZhbHVlID0gIlRPR0dMRSBWQUxWRSINCgl4U3VwcGxpZXIuVmFsdWUgPSAiU1dBR0VMT0siDQoJDQoJSWYgVXRpbHMuSXNQdXJnZSh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgVGhlbg0KCQl4UE4uVmFsdWUgPSAiU1MtTVBDLU9HLTMiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAzIFBPUlQiDQoJRWxzZQ0KCQl4UE4uVmFsdWUgPSAiU1MtTVBDLU9HLTIiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAyIFBPUlQiDQoJRW5kIElmDQoJDQoJRGltIGRlc2lnbmF0b3JzIGFzIE5ldyBTeXN0ZW0uQ29sbGVjdGlvbnMuR2VuZXJpYy5MaXN0KG9mIFN0cmluZykNCgkNCglTZWxlY3QgQ2FzZSBNZS5IYW5kbGVDb2xvci5WYWx1ZUFzVHlwZQ0KCQlDYXNlICJCbGFjayINCgkJCSdkbyBub3RoaW5nLiAgYmxhY2sgaXMgc3RhbmRhcmQNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBCTEFDSyBIQU5ETEUiDQoJCUNhc2UgIkJsdWUiDQoJCQlkZXNpZ25hdG9ycy5BZGQgKCJCTCIpDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgQkxVRSBIQU5ETEUiDQoJCUNhc2UgIkdyZWVuIg0KCQkJZGVzaWduYXRvcnMuQWRkICgiR1IiKQ0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEdSRUVOIEhBTkRMRSINCgkJQ2FzZSAiT3JhbmdlIg0KCQkJZGVzaWduYXRvcnMuQWRkICgiT0ciKQ0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIE9SQU5HRSBIQU5ETEUiDQoJCUNhc2UgIlJlZCINCgkJCWRlc2lnbmF0b3JzLkFkZCAoIlJEIikNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBSRUQgSEFORExFIg0KCQlDYXNlICJZZWxsb3ciDQoJCQlkZXNpZ25hdG9ycy5BZGQgKCJZVyIpDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgWUVMTE9XIEhBTkRMRSINCglFbmQgU2VsZWN0DQoJDQoJaWYgTWUuSGFuZGxlUG9zaXRpb25lci5WYWx1ZSA9IHRydWUgdGhlbg0KCQlkZXNpZ25hdG9ycy5BZGQoIlRHUCIpDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBIQU5ETEUgUE9TSVRJT05FUiINCglFbmQgSWYNCgkNCglpZiBNZS5TcHJpbmdSZXR1cm4uVmFsdWUgPSB0cnVlIFRoZW4NCgkJZGVzaWduYXRvcnMuQWRkKCJTUFIiKQ0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgU1BSSU5HIFJFVFVSTiBQSU4iDQoJRW5kIElmDQoJDQoJSWYgTWUuU2VhbE1hdGVyaWFsLlZhbHVlID0gIkthbHJleiIgdGhlbg0KCQlkZXNpZ25hdG9ycy5BZGQoIktaIikNCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEtBTFJFWiINCglFbmQgSWYNCgkNCglkZXNpZ25hdG9ycy5Tb3J0DQoJRm9yIGVhY2ggcyBhcyBTdHJpbmcgaW4gZGVzaWduYXRvcnMNCgkJeFBOLlZhbHVlID0geFBOLlZhbHVlQXNUeXBlICsgIi0iICsgcw0KCU5leHQNCg0KRW5kIElm"
		EncodedOnCodifyCode = "DQoNCg=="
		
		'Properties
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
		
		Dim lt As LanguageTag
		
		
		'Pages
		'--xPageOptions
		lt = New LanguageTag("Toggle Valve Options", "eng")
		xPageOptions.LocalizedCaptions.Add(lt)
		lt = New LanguageTag("An on/off valve with a toggle handle.", "eng")
		xPageOptions.LocalizedDescriptions.Add(lt)
		xPageOptions.UseCustomCaption = True
		xPageOptions.Name = "xPageOptions"
		xPageOptions.EncodedOnLoadPageCode = "DQo="
		xPageOptions.NextPageName = "FinishPage"
		xPageOptions.Index = 2
		
		
		'Page and                        Groups
		InterfaceFields.Visible = False
		
		'Groups and                             Fields
		xFunctionality.Name = "xFunctionality"
		' Min and Max bound the values the integer interface fields accept. xFunctionality, for
		' example, ranges from 0 to 100 and starts at 0.
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0
		xAllowFunctionality.Name = "xAllowFunctionality"
		xAllowFunctionality.Value = False
		xActuator.Name = "xActuator"
		xActuator.Max = 4
		xActuator.Min = 0
		' xActuator starts at 3, inside its range of 0 to 4. No method in this class changes it
		' afterwards.
		xActuator.Value = 3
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
		xTitle.Value = "Toggle Valve"
		xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "ShutoffValve"
		xIsControlComponent.Name = "xIsControlComponent"
		xIsControlComponent.Value = True
		xIOFitting.Name = "xIOFitting"
		xIOFitting.Max = 4
		xIOFitting.Min = 0
		' xIOFitting and xTopPort both start at 0. Only Me_OnChildValueChanged writes xTopPort,
		' and only when the functionality counts as Iso.
		xIOFitting.Value = 0
		xTopPort.Name = "xTopPort"
		xTopPort.Max = 2
		xTopPort.Min = 0
		xTopPort.Value = 0
		xAdapterID.Name = "xAdapterID"
		xAdapterID.Value = ""
		xSWName.Name = "xSWName"
		xSWName.Value = "ToggleValve.sldasm"
		xACADName.Name = "xACADName"
		xACADName.Value = "ToggleValve"
		xPathName.Name = "xPathName"
		xPathName.Value = "ToggleValvePartPath"
		xWeight.Name = "xWeight"
		' Weight, volume and Cv are fixed constants for this valve, and no code here recomputes
		' them when options change. xVolume's precision of 3 matches the three decimals of 0.014.
		xWeight.Value = 0.31
		xVolume.Name = "xVolume"
		xVolume.Precision = 3
		xVolume.Value = 0.014
		xCv.Name = "xCv"
		xCv.Value = 0.11
		InterfaceFields.Name = "InterfaceFields"
		
		
		
		'Page and                        Group
		lt = New LanguageTag("Options", "eng")
		OptionsGroup.LocalizedCaptions.Add(lt)
		
		'Groups and                             Fields
		Dim flowDirectionUpstreamItem As XComboBoxItem = New XComboBoxItem(FlowDirection, "Upstream", "arrow_up_blue.png")
		' These item locals are never read again. Each item is tied to its field through the
		' field passed as the first constructor argument.
		Dim flowDirectionDownstreamItem As XComboBoxItem = New XComboBoxItem(FlowDirection, "Downstream", "arrow_down_blue.png")
		FlowDirection.Name = "FlowDirection"
		lt = New LanguageTag("Flow Direction", "eng")
		FlowDirection.LocalizedCaptions.Add(lt)
		FlowDirection.LimitToList = True
		FlowDirection.ValueListImageHeight = 24
		FlowDirection.UseCustomCaption = True
		' The item texts "Upstream" and "Downstream" must match the Case strings in
		' Me_OnChildValueChanged exactly. Renaming an item without renaming its Case leaves the
		' flow-direction fields unchanged for that choice.
		FlowDirection.Value = "Downstream"
		HandlePositioner.Name = "HandlePositioner"
		lt = New LanguageTag("Handle positioner option allows fixed positioning of handle.", "eng")
		HandlePositioner.LocalizedDescriptions.Add(lt)
		lt = New LanguageTag("Handle Positioner", "eng")
		HandlePositioner.LocalizedCaptions.Add(lt)
		HandlePositioner.UseCustomCaption = True
		HandlePositioner.Value = False
		SpringReturn.Name = "SpringReturn"
		lt = New LanguageTag("Spring return pin option helps prevent handle from being locked open.", "eng")
		SpringReturn.LocalizedDescriptions.Add(lt)
		lt = New LanguageTag("Spring Return", "eng")
		SpringReturn.LocalizedCaptions.Add(lt)
		SpringReturn.UseCustomCaption = True
		SpringReturn.Value = False
		Dim handleColorBlackItem As XComboBoxItem = New XComboBoxItem(HandleColor, "Black", "Black.png")
		Dim handleColorBlueItem As XComboBoxItem = New XComboBoxItem(HandleColor, "Blue", "Blue.png")
		Dim handleColorGreenItem As XComboBoxItem = New XComboBoxItem(HandleColor, "Green", "Green.png")
		Dim handleColorOrangeItem As XComboBoxItem = New XComboBoxItem(HandleColor, "Orange", "Orange.png")
		Dim handleColorRedItem As XComboBoxItem = New XComboBoxItem(HandleColor, "Red", "Red.png")
		Dim handleColorYellowItem As XComboBoxItem = New XComboBoxItem(HandleColor, "Yellow", "Yellow.png")
		HandleColor.Name = "HandleColor"
		lt = New LanguageTag("Select the color of the handle.  Standard color is black.", "eng")
		HandleColor.LocalizedDescriptions.Add(lt)
		lt = New LanguageTag("Handle Color", "eng")
		HandleColor.LocalizedCaptions.Add(lt)
		' LimitToList keeps HandleColor to the six listed colours, so the Select Case on colour
		' always meets one of its cases. If a new colour is added here, it needs its own Case, or
		' it adds no designator and no handle text.
		HandleColor.LimitToList = True
		HandleColor.UseCustomCaption = True
		' Black is the default, and it is the only colour that adds no designator to the part
		' number.
		HandleColor.Value = "Black"
		Dim sealMaterialFkmItem As XComboBoxItem = New XComboBoxItem(SealMaterial, "FKM", "")
		' The second seal item's text must match the literal that Me_OnChildValueChanged compares
		' SealMaterial against. Any other value, including the default FKM, adds nothing to the
		' part number or description.
		Dim sealMaterialKalrezItem As XComboBoxItem = New XComboBoxItem(SealMaterial, "Kalrez", "")
		SealMaterial.Name = "SealMaterial"
		lt = New LanguageTag("The material of the stem seal.  Defualt is FKM.", "eng")
		SealMaterial.LocalizedDescriptions.Add(lt)
		lt = New LanguageTag("Seal Material", "eng")
		SealMaterial.LocalizedCaptions.Add(lt)
		SealMaterial.LimitToList = True
		SealMaterial.ValueListImageHeight = 0
		SealMaterial.UseCustomCaption = True
		SealMaterial.Value = "FKM"
		' xPN and xDescription start disabled because IsCustom starts False. After that,
		' Me_OnChildValueChanged sets their Enabled state from IsCustom each time it runs.
		xPN.Enabled = False
		xPN.Name = "xPN"
		lt = New LanguageTag("PN", "eng")
		xPN.LocalizedCaptions.Add(lt)
		xPN.UseCustomCaption = True
		xPN.Value = ""
		xDescription.Enabled = False
		xDescription.Name = "xDescription"
		lt = New LanguageTag("Description", "eng")
		xDescription.LocalizedCaptions.Add(lt)
		xDescription.UseCustomCaption = True
		xDescription.Value = ""
		xSupplier.Name = "xSupplier"
		lt = New LanguageTag("The supplier of the component", "eng")
		xSupplier.LocalizedDescriptions.Add(lt)
		lt = New LanguageTag("Supplier", "eng")
		xSupplier.LocalizedCaptions.Add(lt)
		xSupplier.UseCustomCaption = True
		' This starting supplier is the same literal that Me_OnChildValueChanged writes whenever
		' IsCustom is False.
		xSupplier.Value = "BELVOTRA"
		IsCustom.Name = "IsCustom"
		lt = New LanguageTag("Select to enter a custom 3rd party Toggle Valve", "eng")
		IsCustom.LocalizedDescriptions.Add(lt)
		lt = New LanguageTag("Custom", "eng")
		IsCustom.LocalizedCaptions.Add(lt)
		' The encoded value-changed code is a separate stored property. The handler actually
		' attached below is the plain IsCustom_ValueChanged method.
		IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
		IsCustom.UseCustomCaption = True
		IsCustom.Value = False
		'Group
		OptionsGroup.UseCustomCaption = True
		OptionsGroup.Name = "OptionsGroup"
		
		
		'Event handlers
		AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
		AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
		AddHandler OnCodify, AddressOf Me_OnCodify
		AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged
		
		' Cleared as the very last step, after every default and every handler is in place.
		Initializing = False
		
	End Sub

	''' <summary>
	''' When IsCustom turns True, it blanks the part number, description and supplier so the user
	''' types the third-party values from empty. When IsCustom turns False, it does nothing; the
	''' generated values return only when Me_OnChildValueChanged next runs with IsCustom False.
	''' </summary>
	Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
		If IsCustom.Value = True Then
			xPN.Value = ""
			xDescription.Value = ""
			xSupplier.Value = ""
		End If
	End Sub
	
	 
	'------------------
	'-User Code      --  
	'------------------
	Public Sub xPageOptions_OnLoadPage()
		
	End Sub
	
	Public Sub Me_OnCodify()

	End Sub
	
	''' <summary>
	''' Runs on every child value change and recomputes every derived value from the current field
	''' values, without looking at which field changed or at the old and new values. The order is
	''' fixed: the allowed flag, then the flow direction, then visibility, then the part number.
	''' Because everything is rebuilt from scratch each time, the result depends only on the current
	''' state, not on the order in which the user made changes.
	''' </summary>
	Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
		
		' Maps each Schem value of xFunctionality to xAllowFunctionality. The Bow, Iso, Purge,
		' TBot and TTop families give True; the Down, End, IO, Spool, ThreeWay, Thru and Up
		' families, and Empty, give False.
		Select Case xFunctionality.ValueAsType
			Case Schem.BowBotLeft : xAllowFunctionality.Value = True
			Case Schem.BowBotRight : xAllowFunctionality.Value = True
			Case Schem.BowBotThru : xAllowFunctionality.Value = True
			Case Schem.BowTopLeft : xAllowFunctionality.Value = True
			Case Schem.BowTopRight : xAllowFunctionality.Value = True
			Case Schem.BowTopThru : xAllowFunctionality.Value = True
			Case Schem.DownLeft : xAllowFunctionality.Value = False
			Case Schem.DownRight : xAllowFunctionality.Value = False
			Case Schem.DownThru : xAllowFunctionality.Value = False
			Case Schem.Empty : xAllowFunctionality.Value = False
			Case Schem.EndDown : xAllowFunctionality.Value = False
			Case Schem.EndUp : xAllowFunctionality.Value = False
			Case Schem.EndThru : xAllowFunctionality.Value = False
			Case Schem.EndLeft : xAllowFunctionality.Value = False
			Case Schem.EndRight : xAllowFunctionality.Value = False
			Case Schem.IODown : xAllowFunctionality.Value = False
			Case Schem.IOLeft : xAllowFunctionality.Value = False
			Case Schem.IORight : xAllowFunctionality.Value = False
			Case Schem.IOUp : xAllowFunctionality.Value = False
			Case Schem.Iso : xAllowFunctionality.Value = True
			Case Schem.IsoThru : xAllowFunctionality.Value = True
			Case Schem.ManSpool : xAllowFunctionality.Value = False
			Case Schem.PurgeLeft : xAllowFunctionality.Value = True
			Case Schem.PurgeRight : xAllowFunctionality.Value = True
			Case Schem.PurgeThru : xAllowFunctionality.Value = True
			Case Schem.Spool : xAllowFunctionality.Value = False
			Case Schem.TBotLeft : xAllowFunctionality.Value = True
			Case Schem.TBotRight : xAllowFunctionality.Value = True
			Case Schem.TBotThru : xAllowFunctionality.Value = True
			Case Schem.ThreeWayLeft : xAllowFunctionality.Value = False
			Case Schem.ThreeWayRight : xAllowFunctionality.Value = False
			Case Schem.ThreeWayThru : xAllowFunctionality.Value = False
			Case Schem.ThruLeft : xAllowFunctionality.Value = False
			Case Schem.ThruRight : xAllowFunctionality.Value = False
			Case Schem.ThruThru : xAllowFunctionality.Value = False
			Case Schem.TTopLeft : xAllowFunctionality.Value = True
			Case Schem.TTopRight : xAllowFunctionality.Value = True
			Case Schem.TTopThru : xAllowFunctionality.Value = True
			Case Schem.UpLeft : xAllowFunctionality.Value = False
			Case Schem.UpRight : xAllowFunctionality.Value = False
			Case Schem.UpThru : xAllowFunctionality.Value = False
			' Any xFunctionality value not listed, including one outside the named Schem values,
			' gives False.
			Case Else : xAllowFunctionality.Value = False
		End Select
		
		
		
		'Flow Direction
		If Utils.IsIso(xFunctionality.Value) Then
			' This branch runs only when Utils.IsIso reports true for xFunctionality. Upstream
			' writes ArrowUp and a Side top port, and Downstream writes ArrowDown and a Center top
			' port. Any other text leaves both fields as they were.
			Select Case FlowDirection.ValueAsText
				Case "Upstream"
					xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
					xTopPort.Value = TopPortType.Side
				Case "Downstream"
					xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
					xTopPort.Value = TopPortType.Center
			End Select
			' The flow-direction choice is shown only in the Iso case. Outside it, the user cannot
			' see or change it, but its last value is kept.
			FlowDirection.Visible = True
		Else
			' Outside the Iso case only the flow direction is reset to Empty. xTopPort keeps
			' whatever value it last had.
			xMPCFlowDirection.Value = MPCFlowDirection.Empty
			FlowDirection.Visible = False
		End If
		
		
		
		'Set Custom Visibility
		HandlePositioner.Visible = Not IsCustom.Value
		' When IsCustom is True, the option fields are hidden and the part number, description and
		' supplier become editable. When it is False, the reverse holds, so the user edits either
		' the options or the three text fields, never both at once.
		SpringReturn.Visible = Not IsCustom.Value
		HandleColor.Visible = Not IsCustom.Value
		SealMaterial.Visible = Not IsCustom.Value
		xPN.Enabled = IsCustom.Value
		xDescription.Enabled = IsCustom.Value
		xSupplier.Enabled = IsCustom.Value
		
		' Only the generated case writes the three text fields. When IsCustom is True, whatever
		' the user typed is left untouched.
		If IsCustom.Value = False Then
			
			'build PN and description
			xDescription.Value = "TOGGLE VALVE"
			' The description and supplier are overwritten before anything is appended. This reset
			' is what stops suffixes from piling up over repeated runs.
			xSupplier.Value = "BELVOTRA"
			
			' The base part number depends on Utils.IsPurge: ending in 3 with "3 PORT" when it
			' reports true, and ending in 2 with "2 PORT" otherwise. Assigning xPN here also
			' discards any designators from the previous run.
			If Utils.IsPurge(xFunctionality.Value) Then
				xPN.Value = "SS-MPC-OG-3"
				xDescription.Value += ", 3 PORT"
			Else
				xPN.Value = "SS-MPC-OG-2"
				xDescription.Value += ", 2 PORT"
			End If
			
			' Collects the short option codes in the order the options are checked. They are
			' appended to the part number only after sorting.
			Dim designators As New System.Collections.Generic.List(Of String)
			
			' Each non-black colour adds a two-letter designator, and every colour adds its handle
			' text to the description.
			Select Case Me.HandleColor.ValueAsType
				Case "Black"
					'do nothing.  black is standard
					xDescription.Value += ", BLACK HANDLE"
				Case "Blue"
					designators.Add("BL")
					xDescription.Value += ", BLUE HANDLE"
				Case "Green"
					designators.Add("GR")
					xDescription.Value += ", GREEN HANDLE"
				Case "Orange"
					designators.Add("OG")
					xDescription.Value += ", ORANGE HANDLE"
				Case "Red"
					designators.Add("RD")
					xDescription.Value += ", RED HANDLE"
				Case "Yellow"
					designators.Add("YW")
					xDescription.Value += ", YELLOW HANDLE"
			End Select
			
			' The description gets its phrases in code order (colour, positioner, spring return,
			' seal), while the part number gets its designators in sorted order.
			If Me.HandlePositioner.Value = True Then
				designators.Add("TGP")
				xDescription.Value += ", HANDLE POSITIONER"
			End If
			
			If Me.SpringReturn.Value = True Then
				designators.Add("SPR")
				xDescription.Value += ", SPRING RETURN PIN"
			End If
			
			' Compares against the literal item text, so only the second seal item adds the KZ
			' designator and its description phrase.
			If Me.SealMaterial.Value = "Kalrez" Then
				designators.Add("KZ")
				xDescription.Value += ", KALREZ"
			End If
			
			' Sorting makes the part number independent of the order in which the options are
			' checked. For example, a blue handle with positioner and spring return on a non-purge
			' valve collects BL, TGP and SPR, which sort to BL, SPR, TGP.
			designators.Sort()
			For Each s As String In designators
				' Appends each designator with a leading dash. The example above gives
				' SS-MPC-OG-2-BL-SPR-TGP and the description "TOGGLE VALVE, 2 PORT, BLUE HANDLE,
				' HANDLE POSITIONER, SPRING RETURN PIN".
				xPN.Value = xPN.ValueAsType & "-" & s
			Next

		End If
	End Sub

	 
	''' <summary>
	''' Attached through a Handles clause on the base class event rather than through AddHandler in
	''' the constructor, so it is wired as soon as the object exists.
	''' </summary>
	Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

	End Sub
	
End Class
