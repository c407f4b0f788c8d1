Imports CalsaNexInterfaces
Imports Engine
Imports Engine.FileExtensions

''' <summary>
''' Holds the needle valve's configurator fields and rebuilds the derived ones from the user's
''' choices. The constructor only builds the field tree, sets defaults and wires handlers. All logic
''' that produces the part number, description and supplier lives in Me_OnChildValueChanged.
''' </summary>
Public Class NeedleValveClass
	Inherits ConfiguratorProject

	''' <summary>
	''' Most fields are followed by a control built from that field: the field holds the value, and
	''' the control presents it on the page.
	''' </summary>
	Public WithEvents xPageOptions As ConfiguratorPage
	Public WithEvents xPageOptionsControl As XPage
	''' <summary>
	''' The constructor hides this whole group, so its values are either fixed defaults or written
	''' by the change handler rather than typed by the user.
	''' </summary>
	Public WithEvents InterfaceFields As ConfiguratorGroup
	Public WithEvents xFunctionality As IntegerField
	Public WithEvents xFunctionalityControl As XTextBox
	Public WithEvents xAllowFunctionality As BooleanField
	Public WithEvents xActuator As IntegerField
	Public WithEvents xActuatorControl As XTextBox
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
	''' The fields from here through xCv have no control and are set only in code.
	''' </summary>
	Public WithEvents xIOFitting As IntegerField
	Public WithEvents xTopPort As IntegerField
	Public WithEvents xAdapterID As TextField
	Public WithEvents xSWName As TextField
	Public WithEvents xACADName As TextField
	Public WithEvents xPathName As TextField
	Public WithEvents xWeight As DoubleField
	Public WithEvents xVolume As DoubleField
	Public WithEvents xCv As DoubleField
	''' <summary>
	''' This is the visible group, holding the user's options and the three generated outputs xPN,
	''' xDescription and xSupplier.
	''' </summary>
	Public WithEvents OptionsGroup As ConfiguratorGroup
	Public WithEvents FlowDirection As TextField
	Public WithEvents FlowDirectionControl As XCardBox
	Public WithEvents StemTip As TextField
	Public WithEvents StemTipControl As XComboBox
	Public WithEvents HandleColor As TextField
	Public WithEvents HandleColorControl As XComboBox
	Public WithEvents VisualIndicator As BooleanField
	Public WithEvents VisualIndicatorControl As XCheckBox
	Public WithEvents StemSealMaterial As TextField
	Public WithEvents StemSealMaterialControl As XComboBox
	Public WithEvents xPN As TextField
	Public WithEvents xPNControl As XTextBox
	Public WithEvents xDescription As TextField
	Public WithEvents xDescriptionControl As XMultilineTextBox
	Public WithEvents xSupplier As TextField
	Public WithEvents xSupplierControl As XTextBox
	''' <summary>
	''' When True, the outputs are left to the user: the option fields are hidden, the three outputs
	''' become editable, and the change handler stops rebuilding them.
	''' </summary>
	Public WithEvents IsCustom As BooleanField
	Public WithEvents IsCustomControl As XCheckBox

	Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As KBAppEnum, ByVal name As String)
		MyBase.New(parentConfigurator, path, owningApp, name)

		'START_CONFIG_CODE - Do not change this comment.

		xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
        ' Construction order sets ownership: the page is created from Me, each group from the
        ' page, each field from its group and each control from its field, so every object must
        ' exist before the one built from it.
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
        xWeight = New DoubleField(InterfaceFields, "xWeight")
        xVolume = New DoubleField(InterfaceFields, "xVolume")
        xCv = New DoubleField(InterfaceFields, "xCv")
        ' OptionsGroup is attached to the same page as InterfaceFields, so both live on
        ' xPageOptions even though only this one stays visible.
        OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
        FlowDirection = New TextField(OptionsGroup, "FlowDirection")
        FlowDirectionControl = New XCardBox(FlowDirection)
        StemTip = New TextField(OptionsGroup, "StemTip")
        StemTipControl = New XComboBox(StemTip)
        HandleColor = New TextField(OptionsGroup, "HandleColor")
        HandleColorControl = New XComboBox(HandleColor)
        VisualIndicator = New BooleanField(OptionsGroup, "VisualIndicator")
        VisualIndicatorControl = New XCheckBox(VisualIndicator)
        StemSealMaterial = New TextField(OptionsGroup, "StemSealMaterial")
        StemSealMaterialControl = New XComboBox(StemSealMaterial)
        xPN = New TextField(OptionsGroup, "xPN")
        xPNControl = New XTextBox(xPN)
        xDescription = New TextField(OptionsGroup, "xDescription")
        xDescriptionControl = New XMultilineTextBox(xDescription)
        xSupplier = New TextField(OptionsGroup, "xSupplier")
        xSupplierControl = New XTextBox(xSupplier)
        IsCustom = New BooleanField(OptionsGroup, "IsCustom")
        IsCustomControl = New XCheckBox(IsCustom)

		' Registers by name the namespace this file also imports at its top; the assembly path
		' added after the encoded raw code points at the assembly of that name under the
		' configurator directory token.
		[Imports].Add(New StringClass("CalsaNexInterfaces"))
    EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
		ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")) 'Interface Utils Dll

    EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KDQoNCidGbG93IERpcmVjdGlvbg0KaWYgVXRpbHMuSXNJc28oeEZ1bmN0aW9uYWxpdHkuVmFsdWUpDQoJU2VsZWN0IENhc2UgRmxvd0RpcmVjdGlvbi5WYWx1ZUFzVGV4dA0KCQlDYXNlICJVcHN0cmVhbSINCgkJCXhNUENGbG93RGlyZWN0aW9uLlZhbHVlID0gTVBDRmxvd0RpcmVjdGlvbi5BcnJvd1VwDQoJCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLlNpZGUNCgkJQ2FzZSAiRG93bnN0cmVhbSINCgkJCXhNUENGbG93RGlyZWN0aW9uLlZhbHVlID0gTVBDRmxvd0RpcmVjdGlvbi5BcnJvd0Rvd24NCgkJCXhUb3BQb3J0LlZhbHVlID0gVG9wUG9ydFR5cGUuQ2VudGVyDQoJRW5kIFNlbGVjdA0KCUZsb3dEaXJlY3Rpb24uVmlzaWJsZSA9IHRydWUNCmVsc2UNCgl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uRW1wdHkNCglGbG93RGlyZWN0aW9uLlZpc2libGUgPSBmYWxzZQ0KZW5kIGlmDQoNCg0KDQoNCidTZXQgQ3VzdG9tIFZpc2liaWxpdHkNClN0ZW1UaXAuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KSGFuZGxlQ29sb3IuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KVmlzdWFsSW5kaWNhdG9yLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNClN0ZW1TZWFsTWF0ZXJpYWwuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KeFBOLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeERlc2NyaXB0aW9uLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeFN1cHBsaWVyLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KDQpJZiBJc0N1c3RvbS5WYWx1ZSA9IEZhbHNlIFRoZW4gDQoNCgkNCgknQnVpbGQgUE4gYW5kIERlc2NyaXB0aW9uDQoJeERlc2NyaXB0aW9uLlZhbHVlID0gIk5FRURMRSBWQUxWRSINCgl4U3VwcGxpZXIuVmFsdWUgPSAiU1dBR0VMT0siDQoJDQoJSWYgVXRpbHMuSXNQdXJnZSh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgVGhlbg0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMyBQT1JUIg0KCQlTZWxlY3QgQ2FzZSBTdGVtVGlwLlZhbHVlQXNUeXBlDQoJCQlDYXNlICJQQ1RGRSINCgkJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLU9ESy0zIg0KCQkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBQQ1RGRSBTVEVNIFRJUCINCgkJCUNhc2UgIlBFRUsiDQoJCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1PRFAtMyINCgkJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgUEVFSyBTVEVNIFRJUCINCgkJRW5kIFNlbGVjdA0KCUVsc2UNCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIDIgUE9SVCINCgkJU2VsZWN0IENhc2UgU3RlbVRpcC5WYWx1ZUFzVHlwZQ0KCQkJQ2FzZSAiUENURkUiDQoJCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1PREstMiINCgkJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgUENURkUgU1RFTSBUSVAiDQoJCQlDYXNlICJQRUVLIg0KCQkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtT0RQLTIiDQoJCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIFBFRUsgU1RFTSBUSVAiDQoJCUVuZCBTZWxlY3QNCglFbmQgSWYNCgkNCgkNCgkNCglEaW0gZGVzaWduYXRvcnMgYXMgTmV3IFN5c3RlbS5Db2xsZWN0aW9ucy5HZW5lcmljLkxpc3Qob2YgU3RyaW5nKQ0KCQ0KCVNlbGVjdCBDYXNlIE1lLkhhbmRsZUNvbG9yLlZhbHVlQXNUeXBlDQoJCUNhc2UgIkJsYWNrIg0KCQkJJ2RvIG5vdGhpbmcuICBibGFjayBpcyBzdGFuZGFyZA0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEJMQUNLIEhBTkRMRSINCgkJQ2FzZSAiQmx1ZSINCgkJCWRlc2lnbmF0b3JzLkFkZCAoIkJMIikNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBCTFVFIEhBTkRMRSINCgkJQ2FzZSAiR3JlZW4iDQoJCQlkZXNpZ25hdG9ycy5BZGQgKCJHUiIpDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgR1JFRU4gSEFORExFIg0KCQlDYXNlICJPcmFuZ2UiDQoJCQlkZXNpZ25hdG9ycy5BZGQgKCJPRyIpDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgT1JBTkdFIEhBTkRMRSINCgkJQ2FzZSAiUmVkIg0KCQkJZGVzaWduYXRvcnMuQWRkICgiUkQiKQ0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIFJFRCBIQU5ETEUiDQoJCUNhc2UgIlllbGxvdyINCgkJCWRlc2lnbmF0b3JzLkFkZCAoIllXIikNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBZRUxMT1cgSEFORExFIg0KCUVuZCBTZWxlY3QNCgkNCglpZiBNZS5WaXN1YWxJbmRpY2F0b3IuVmFsdWUgPSB0cnVlIHRoZW4NCgkJZGVzaWduYXRvcnMuQWRkKCJQSSIpDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBWSVNVQUwgSU5ESUNBVE9SIg0KCUVuZCBJZg0KCQ0KCWlmIE1lLlN0ZW1TZWFsTWF0ZXJpYWwuVmFsdWUgPSAiS2FscmV6IiBUaGVuDQoJCWRlc2lnbmF0b3JzLkFkZCgiS1oiKQ0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgS0FMUkVaIg0KCUVuZCBJZg0KCQ0KCQ0KCWRlc2lnbmF0b3JzLlNvcnQNCglGb3IgZWFjaCBzIGFzIFN0cmluZyBpbiBkZXNpZ25hdG9ycw0KCQl4UE4uVmFsdWUgPSB4UE4uVmFsdWVBc1R5cGUgKyAiLSIgKyBzDQoJTmV4dA0KDQpFbmQgSWY="

    EncodedOnCodifyCode = "DQoNCg=="

    ' Pages are linked by name: the properties page leads to xPageOptions and that page leads to
    ' FinishPage. Renaming xPageOptions therefore means updating the name strings as well.
    PropertiesPage.NextPageName = "xPageOptions"
    PropertiesPage.IconFilename = "PROPERTY_32x32.png"

    ' Project metadata starts blank, with the customer selection preset to the custom entry.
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
    
		' The page's caption and description are each added as a language tag marked for English.
		Dim xPageOptionsCaption = New LanguageTag("Needle Valve Options", "eng")
		xPageOptions.LocalizedCaptions.Add(xPageOptionsCaption)
		Dim xPageOptionsDescription = New LanguageTag("A nonrotating stem needle valve that allows precise regulation of flow rate", "eng")
		xPageOptions.LocalizedDescriptions.Add(xPageOptionsDescription)
		xPageOptions.UseCustomCaption = True
		xPageOptions.Name = "xPageOptions"
		xPageOptions.EncodedOnLoadPageCode = "DQo="
		xPageOptions.NextPageName = "FinishPage"
		xPageOptions.Index = 2

		' Hiding the group hides every interface field at once, including those given text box
		' controls, so the user does not see them on the page.
		InterfaceFields.Visible = False
    ' xFunctionality is limited to 0 through 100 and starts at 0. The change handler compares it
    ' with Schem members to set xAllowFunctionality, and passes it to Utils.IsIso and
    ' Utils.IsPurge.
    xFunctionality.Name = "xFunctionality"
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0
    xAllowFunctionality.Name = "xAllowFunctionality"
		xAllowFunctionality.Value = False
    ' xActuator allows 0 through 4 and defaults to 2; nothing in this class changes it after
    ' construction.
    xActuator.Name = "xActuator"
		xActuator.Max = 4
		xActuator.Min = 0
		xActuator.Value = 2
    ' xMPCFlowDirection allows 0 through 2. The change handler overwrites it with ArrowUp,
    ' ArrowDown or Empty from MPCFlowDirection, depending on the flow direction option and the
    ' functionality.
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
    ' The title, symbol and file names are fixed identifiers for this valve model; no handler in
    ' this class changes them.
    xTitle.Name = "xTitle"
		xTitle.Value = "Needle Valve"
    xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "NeedleValve"
    xIsControlComponent.Name = "xIsControlComponent"
		xIsControlComponent.Value = False
    xIOFitting.Name = "xIOFitting"
		xIOFitting.Max = 4
		xIOFitting.Min = 0
		xIOFitting.Value = 0
    ' xTopPort allows 0 through 2 and starts at 0. The handler sets Side for upstream and Center
    ' for downstream flow, and leaves it unchanged when Utils.IsIso does not accept the
    ' functionality.
    xTopPort.Name = "xTopPort"
		xTopPort.Max = 2
		xTopPort.Min = 0
		xTopPort.Value = 0
    xAdapterID.Name = "xAdapterID"
		xAdapterID.Value = ""
    xSWName.Name = "xSWName"
		xSWName.Value = "NeedleValve.sldasm"
    xACADName.Name = "xACADName"
		xACADName.Value = "NeedleValve"
    xPathName.Name = "xPathName"
		xPathName.Value = "NeedleValvePartPath"
    ' Weight, volume (shown with precision 3) and xCv are constants for the model; nothing here
    ' recalculates them.
    xWeight.Name = "xWeight"
		xWeight.Value = 0.36
    xVolume.Name = "xVolume"
		xVolume.Precision = 3
		xVolume.Value = 0.013
    xCv.Name = "xCv"
		xCv.Value = 0.100
    InterfaceFields.Name = "InterfaceFields"
		Dim optionsGroupCaption = New LanguageTag("Options", "eng")
		OptionsGroup.LocalizedCaptions.Add(optionsGroupCaption)
		' Each combo item is created with its field as the owner, and that call is the only step
		' that ties it to the field; the local variables are not read afterwards.
		Dim bDownstream As XComboBoxItem
    Dim bUpstream As New XComboBoxItem(FlowDirection, "Upstream", "arrow_up_blue.png")
		bDownstream = New XComboBoxItem(FlowDirection, "Downstream", "arrow_down_blue.png")
    FlowDirection.Name = "FlowDirection"
		Dim flowDirectionCaption = New LanguageTag("Flow Direction", "eng")
		FlowDirection.LocalizedCaptions.Add(flowDirectionCaption)
    ' LimitToList keeps the value to the two items. The default must match one of their texts
    ' exactly, because the handler compares against Upstream and Downstream as literal strings.
    FlowDirection.LimitToList = True
    FlowDirection.ValueListImageHeight = 24
    FlowDirection.UseCustomCaption = true
		' With the default Downstream and a functionality that Utils.IsIso accepts, the handler
		' yields ArrowDown and a Center top port.
		FlowDirection.Value = "Downstream"
		' The handler matches the stem tip texts PCTFE and PEEK literally to pick the ODK or ODP
		' part number. A new item with no matching case there would get no part number assigned.
		Dim bPCTFE As XComboBoxItem
		bPCTFE = New XComboBoxItem(StemTip, "PCTFE", "")
		Dim bPEEK As XComboBoxItem
		bPEEK = New XComboBoxItem(StemTip, "PEEK", "")
    StemTip.Name = "StemTip"
    Dim stemTipDescription = New LanguageTag("Select a material for the stem tip.  Temperature Rating is 0 to 200 F with PCTFE, and 0 to 300 with PEEK.", "eng")
		StemTip.LocalizedDescriptions.Add(stemTipDescription)
    Dim stemTipCaption = New LanguageTag("Stem Tip", "eng")
    StemTip.LocalizedCaptions.Add(stemTipCaption)
    StemTip.LimitToList = True
    ' An image height of 0 matches these items having empty image names.
    StemTip.ValueListImageHeight = 0
    StemTip.UseCustomCaption = True
		StemTip.Value = "PCTFE"
		' The six handle colour texts match the handler's cases. Every colour except Black adds a
		' two-letter designator to the part number, while all six add a colour phrase to the
		' description.
		Dim bBlack As XComboBoxItem
    bBlack = New XComboBoxItem(HandleColor, "Black", "Black.png")
    Dim bBlue As New XComboBoxItem(HandleColor, "Blue", "Blue.png")
		Dim bGreen As XComboBoxItem
		bGreen = New XComboBoxItem(HandleColor, "Green", "Green.png")
		Dim bOrange As XComboBoxItem
		bOrange = New XComboBoxItem(HandleColor, "Orange", "Orange.png")
		Dim bRed As XComboBoxItem
		bRed = New XComboBoxItem(HandleColor, "Red", "Red.png")
		Dim bYellow As XComboBoxItem
    bYellow = New XComboBoxItem(HandleColor, "Yellow", "Yellow.png")
    HandleColor.Name = "HandleColor"
    Dim handleColorDescription = New LanguageTag("Select the color of the handle.  Standard color is black.", "eng")
    HandleColor.LocalizedDescriptions.Add(handleColorDescription)
    Dim handleColorCaption = New LanguageTag("Handle Color", "eng")
    HandleColor.LocalizedCaptions.Add(handleColorCaption)
    HandleColor.LimitToList = True
    HandleColor.UseCustomCaption = True
		' Black is the default and the one colour that adds no designator, so the default part
		' number has no colour suffix.
		HandleColor.Value = "Black"
    VisualIndicator.Name = "VisualIndicator"
    Dim visualIndicatorDescription = New LanguageTag("An optional red band under the handle provides visual indication of the open position", "eng")
    VisualIndicator.LocalizedDescriptions.Add(visualIndicatorDescription)
    Dim visualIndicatorCaption = New LanguageTag("Visual Indicator", "eng")
		VisualIndicator.LocalizedCaptions.Add(visualIndicatorCaption)
    VisualIndicator.UseCustomCaption = True
		' The visual indicator starts off; when checked, the handler appends the PI designator and
		' a visual indicator phrase.
		VisualIndicator.Value = False
		' The handler checks only for the second item's text, so the default FKM adds nothing to
		' the part number or description.
		Dim bFKM As XComboBoxItem
		bFKM = New XComboBoxItem(StemSealMaterial, "FKM", "")
		Dim bKalrez As XComboBoxItem
		bKalrez = New XComboBoxItem(StemSealMaterial, "Kalrez", "")
    StemSealMaterial.Name = "StemSealMaterial"
		Dim stemSealMaterialDescription = New LanguageTag("The material of the stem seal.  Defualt is FKM.", "eng")
    StemSealMaterial.LocalizedDescriptions.Add(stemSealMaterialDescription)
    Dim stemSealMaterialCaption = New LanguageTag("Stem Seal", "eng")
    StemSealMaterial.LocalizedCaptions.Add(stemSealMaterialCaption)
    StemSealMaterial.LimitToList = True
    StemSealMaterial.ValueListImageHeight = 0
    StemSealMaterial.UseCustomCaption = True
		StemSealMaterial.Value = "FKM"
		' The three outputs start disabled to match the default IsCustom of False; after that, the
		' handler keeps their Enabled flag equal to IsCustom.
		xPN.Enabled = False
    xPN.Name = "xPN"
    Dim xPNCaption = New LanguageTag("PN", "eng")
    xPN.LocalizedCaptions.Add(xPNCaption)
    xPN.UseCustomCaption = True
		xPN.Value = ""
		xDescription.Enabled = False
    xDescription.Name = "xDescription"
    Dim xDescriptionCaption = New LanguageTag("Description", "eng")
    xDescription.LocalizedCaptions.Add(xDescriptionCaption)
    xDescription.UseCustomCaption = True
		xDescription.Value = ""
		xSupplier.Enabled = False
		xSupplier.Name = "xSupplier"
		Dim xSupplierDescription = New LanguageTag("The supplier of the component", "eng")
		xSupplier.LocalizedDescriptions.Add(xSupplierDescription)
		Dim xSupplierCaption = New LanguageTag("Supplier", "eng")
    xSupplier.LocalizedCaptions.Add(xSupplierCaption)
    xSupplier.UseCustomCaption = True
		' The supplier starts with the same fixed text that the handler writes whenever the valve
		' is not custom.
		xSupplier.Value = "SWAGELOK"
		IsCustom.Name = "IsCustom"
		Dim isCustomDescription = New LanguageTag("Select to enter a custom 3rd party Needle Valve", "eng")
		IsCustom.LocalizedDescriptions.Add(isCustomDescription)
		Dim isCustomCaption = New LanguageTag("Custom", "eng")
    IsCustom.LocalizedCaptions.Add(isCustomCaption)
    IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
    IsCustom.UseCustomCaption = True
		' IsCustom starts False, so by default the handler generates the part number, description
		' and supplier.
		IsCustom.Value = False
		OptionsGroup.UseCustomCaption = True
		OptionsGroup.Name = "OptionsGroup"
		' Handlers are attached only after every default is set. IsCustom_ValueChanged reacts to
		' the custom box alone, while Me_OnChildValueChanged is hooked to the project's child
		' value change event.
		AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
    AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
    AddHandler OnCodify, AddressOf Me_OnCodify
    AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged
    ' Initializing is cleared as the very last step, after fields, defaults and handlers are all
    ' in place.
    Me.Initializing = False
		
	End Sub

  ''' <summary>
  ''' Clears the three outputs only when the box becomes checked, so the user starts from blank
  ''' entries. Unchecking clears nothing here; the generated values come back the next time
  ''' Me_OnChildValueChanged rebuilds them.
  ''' </summary>
  Public Sub IsCustom_ValueChanged(OldValue As Object, NewValue As Object)
    If IsCustom.Value = True Then
      xPN.Value = ""
      xDescription.Value = ""
      xSupplier.Value = ""
    End If
  End Sub

  Public Sub xPageOptions_OnLoadPage()
  End Sub

  Public Sub Me_OnCodify()
  End Sub

	''' <summary>
	''' Recomputes all derived state from the current field values and never reads its parameters,
	''' so the result does not depend on which field changed. It sets xAllowFunctionality, then flow
	''' direction and top port, then option visibility, and finally the generated outputs unless
	''' IsCustom is set.
	''' </summary>
	Public Sub Me_OnChildValueChanged(sender As ConfiguratorProject, changedField As IGenericField, oldValue As Object, newValue As Object)
    Select xFunctionality.ValueAsType
      ' Only the Bow, Iso, Purge, TBot and TTop members of Schem give True; every other listed
      ' member gives False.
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
        xAllowFunctionality.Value = True
      Case Schem.PurgeRight
        xAllowFunctionality.Value = True
      Case Schem.PurgeThru
        xAllowFunctionality.Value = True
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
      ' Case Else also covers any value in the 0 to 100 range that is not a listed member. Because
      ' every branch assigns xAllowFunctionality, no value is ever left over from a previous run.
      Case Else
        xAllowFunctionality.Value = False
    End Select


    'Flow Direction
    If Utils.IsIso(xFunctionality.Value) Then
      ' Only the two item texts are matched; any other text leaves xMPCFlowDirection and xTopPort
      ' as they were, though the option still becomes visible.
      Select Case FlowDirection.ValueAsText
        Case "Upstream"
          xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
          xTopPort.Value = TopPortType.Side
        Case "Downstream"
          xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
          xTopPort.Value = TopPortType.Center
      End Select
      ' The flow direction option is shown only for functionalities that Utils.IsIso accepts.
      ' Otherwise it is hidden and the arrow is reset to Empty, while xTopPort keeps its last
      ' value.
      FlowDirection.Visible = True
    Else
      xMPCFlowDirection.Value = MPCFlowDirection.Empty
      FlowDirection.Visible = False
    End If




    
		'Set Custom Visibility
		StemTip.Visible = Not IsCustom.Value
		' Options are hidden exactly when the outputs are editable: IsCustom True hides the four
		' options and enables PN, description and supplier, and False does the reverse.
		HandleColor.Visible = Not IsCustom.Value
		VisualIndicator.Visible = Not IsCustom.Value
		StemSealMaterial.Visible = Not IsCustom.Value
		xPN.Enabled = IsCustom.Value
		xDescription.Enabled = IsCustom.Value
		xSupplier.Enabled = IsCustom.Value
		
		' When custom, nothing below runs, so values the user typed into the outputs persist
		' through later changes to other fields.
		If IsCustom.Value = False Then
			
			'Build PN and Description
			xDescription.Value = "NEEDLE VALVE"
			' The description was just reset to its base text, which stops the appends below from
			' piling up across reruns. The supplier is rewritten as well, so a value cleared by
			' the custom box returns once it is unchecked.
			xSupplier.Value = "SWAGELOK"
			
			' Utils.IsPurge selects the 3 port models ending in -3; anything else gets the 2 port
			' models ending in -2. In both, PCTFE picks ODK and PEEK picks ODP; for example, a
			' purge functionality with PEEK gives SS-MPC-ODP-3.
			If Utils.IsPurge(xFunctionality.Value) Then
				xDescription.Value += ", 3 PORT"
				Select Case StemTip.ValueAsType
					Case "PCTFE"
						xPN.Value = "SS-MPC-ODK-3"
						xDescription.Value += ", PCTFE STEM TIP"
					Case "PEEK"
						xPN.Value = "SS-MPC-ODP-3"
						xDescription.Value += ", PEEK STEM TIP"
				End Select
			Else
				xDescription.Value += ", 2 PORT"
				Select Case StemTip.ValueAsType
					Case "PCTFE"
						xPN.Value = "SS-MPC-ODK-2"
						xDescription.Value += ", PCTFE STEM TIP"
					Case "PEEK"
						xPN.Value = "SS-MPC-ODP-2"
						xDescription.Value += ", PEEK STEM TIP"
				End Select
			End If
			
			
			
			' Designators collect optional part number suffixes from colour, indicator and seal; a
			' new list per run means no suffix carries over from an earlier run.
			Dim designators As New System.Collections.Generic.List(of String)
			
			Select Case Me.HandleColor.ValueAsType
				Case "Black"
					'do nothing.  black is standard
					xDescription.Value += ", BLACK HANDLE"
				Case "Blue"
					designators.Add ("BL")
					xDescription.Value += ", BLUE HANDLE"
				Case "Green"
					designators.Add ("GR")
					xDescription.Value += ", GREEN HANDLE"
				Case "Orange"
					designators.Add ("OG")
					xDescription.Value += ", ORANGE HANDLE"
				Case "Red"
					designators.Add ("RD")
					xDescription.Value += ", RED HANDLE"
				Case "Yellow"
					designators.Add ("YW")
					xDescription.Value += ", YELLOW HANDLE"
			End Select
			
			' The indicator's designator is added after the colour's, but the sort below places it
			' alphabetically among the suffixes.
			if Me.VisualIndicator.Value = true then
				designators.Add("PI")
				xDescription.Value += ", VISUAL INDICATOR"
			End If
			
			' This compares against the exact item text, so only that second seal choice adds KZ
			' and its phrase.
			if Me.StemSealMaterial.Value = "Kalrez" Then
				designators.Add("KZ")
				xDescription.Value += ", KALREZ"
			End If
			
			
			' Sorting makes the suffix order independent of which option produced each suffix. For
			' example, purge, PEEK, Red, indicator and the second seal give RD, PI, KZ, sorted to
			' KZ, PI, RD, so the part number becomes SS-MPC-ODP-3-KZ-PI-RD.
			designators.Sort
			For Each s As String In designators
				' Each suffix is joined with a hyphen onto the current part number, reading back
				' the value written by the previous pass of the loop.
				xPN.Value = xPN.ValueAsType & "-" & s
			Next
			
		End If
		
	End Sub
	
	Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs
		
	End Sub
	
End Class
