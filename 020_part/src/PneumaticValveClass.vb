Imports Engine
Imports CalsaNexInterfaces

''' <summary>
''' Options page for a pneumatic shutoff valve. The constructor builds two groups. One is a hidden
''' group of interface fields that are written in code or hold fixed values. The other is a visible
''' options group. Me_OnChildValueChanged recomputes the derived interface values and visibility
''' after any child change. Unless Custom is ticked, it also rebuilds the part number, description
''' and supplier. All state lives in the fields below; nothing is cached in plain variables.
''' </summary>
Public Class PneumaticValveClass
    Inherits ConfiguratorProject

    ''' <summary>
    ''' The only options page of this project: the properties page leads here, and this page leads
    ''' to the finish page.
    ''' </summary>
    Public WithEvents xPageOptions As ConfiguratorPage
    Public WithEvents xPageOptionsControl As XPage
    ''' <summary>
    ''' Hidden group whose values are set in code or carry fixed defaults; none of them are edited
    ''' on the page.
    ''' </summary>
    Public WithEvents InterfaceFields As ConfiguratorGroup
    ''' <summary>
    ''' Schem value in the range 0 to 100. It drives xAllowFunctionality, the flow-direction branch
    ''' and the choice between a 2-port and a 3-port base part.
    ''' </summary>
    Public WithEvents xFunctionality As IntegerField
    Public WithEvents xFunctionalityControl As XTextBox
    ''' <summary>
    ''' Output only; it is recomputed from xFunctionality on every child change.
    ''' </summary>
    Public WithEvents xAllowFunctionality As BooleanField
    Public WithEvents xActuator As IntegerField
    Public WithEvents xActuatorControl As XTextBox
    ''' <summary>
    ''' Written from FlowDirection when the functionality is iso; otherwise it is reset to
    ''' MPCFlowDirection.Empty.
    ''' </summary>
    Public WithEvents xMPCFlowDirection As IntegerField
    Public WithEvents xMPCFlowDirectionControl As XTextBox
    ''' <summary>
    ''' Mirrors Type, but only while IsCustom is False; in custom mode it keeps its last value.
    ''' </summary>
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
    Public WithEvents xIOFitting As IntegerField
    ''' <summary>
    ''' Written together with xMPCFlowDirection: Side for upstream and Center for downstream. The
    ''' non-iso branch leaves it unchanged.
    ''' </summary>
    Public WithEvents xTopPort As IntegerField
    Public WithEvents xAdapterID As TextField
    Public WithEvents xSWName As TextField
    Public WithEvents xACADName As TextField
    Public WithEvents xPathName As TextField
    Public WithEvents xWeight As DoubleField
    Public WithEvents xVolume As DoubleField
    Public WithEvents xCv As DoubleField
    Public WithEvents OptionsGroup As ConfiguratorGroup
    ''' <summary>
    ''' Card choice between "Upstream" and "Downstream". It is shown only for iso functionality, but
    ''' its value is kept while hidden.
    ''' </summary>
    Public WithEvents FlowDirection As TextField
    Public WithEvents FlowDirectionControl As XCardBox
    ''' <summary>
    ''' Holds "Normally Closed" or "Normally Open". The handler compares it by exact text, and any
    ''' text other than "Normally Closed" is treated as normally open.
    ''' </summary>
    Public WithEvents Type As TextField
    Public WithEvents TypeControl As XCardBox
    ''' <summary>
    ''' Shown only for normally closed valves outside custom mode; "None" adds nothing to the part
    ''' number.
    ''' </summary>
    Public WithEvents Indicator As TextField
    Public WithEvents IndicatorControl As XComboBox
    ''' <summary>
    ''' Reaches the part number only when Indicator is "Electronic Position Sensor" on a normally
    ''' closed valve. A True left behind while the box is hidden therefore has no effect.
    ''' </summary>
    Public WithEvents IntrinsicallySafe As BooleanField
    Public WithEvents IntrinsicallySafeControl As XCheckBox
    Public WithEvents SealMaterial As TextField
    Public WithEvents SealMaterialControl As XComboBox
    ''' <summary>
    ''' Built in code while IsCustom is False. When IsCustom is True it is editable and left exactly
    ''' as typed.
    ''' </summary>
    Public WithEvents xPN As TextField
    Public WithEvents xPNControl As XTextBox
    Public WithEvents xDescription As TextField
    Public WithEvents xDescriptionControl As XMultilineTextBox
    Public WithEvents xSupplier As TextField
    Public WithEvents xSupplierControl As XTextBox
    ''' <summary>
    ''' Switches the page between built part data and hand-entered part data; its change handler and
    ''' the child-change handler both read it.
    ''' </summary>
    Public WithEvents IsCustom As BooleanField
    Public WithEvents IsCustomControl As XCheckBox

    ''' <summary>
    ''' Creates every field and its control, then sets defaults and captions, and only then wires
    ''' the handlers. Each control is created right after its field because it wraps the field
    ''' passed to it.
    ''' </summary>
    Public Sub New (ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
		MyBase.New (parentConfigurator, path, owningApp, name)

		' The page must exist before its groups, and each group must exist before the fields
		' parented to it, so this creation order matters.
		xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
		xPageOptionsControl = New XPage (xPageOptions)
		InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")
		xFunctionality = New IntegerField (InterfaceFields, "xFunctionality")
		xFunctionalityControl = New XTextBox (xFunctionality)
		xAllowFunctionality = New BooleanField (InterfaceFields, "xAllowFunctionality")
		xActuator = New IntegerField (InterfaceFields, "xActuator")
		xActuatorControl = New XTextBox (xActuator)
		xMPCFlowDirection = New IntegerField (InterfaceFields, "xMPCFlowDirection")
		xMPCFlowDirectionControl = New XTextBox (xMPCFlowDirection)
		xNormallyOpen = New BooleanField (InterfaceFields, "xNormallyOpen")
		xNormallyOpenControl = New XCheckBox (xNormallyOpen)
		xCommonPort = New IntegerField (InterfaceFields, "xCommonPort")
		xCommonPortControl = New XTextBox (xCommonPort)
		xControlPort = New IntegerField (InterfaceFields, "xControlPort")
		xControlPortControl = New XTextBox (xControlPort)
		xTitle = New TextField (InterfaceFields, "xTitle")
		xTitleControl = New XTextBox (xTitle)
		xSymbolName = New TextField (InterfaceFields, "xSymbolName")
		xSymbolNameControl = New XTextBox (xSymbolName)
		xIsControlComponent = New BooleanField (InterfaceFields, "xIsControlComponent")
		xIsControlComponentControl = New XCheckBox (xIsControlComponent)
		xIOFitting = New IntegerField (InterfaceFields, "xIOFitting")
		xTopPort = New IntegerField (InterfaceFields, "xTopPort")
		xAdapterID = New TextField (InterfaceFields, "xAdapterID")
		xSWName = New TextField (InterfaceFields, "xSWName")
		xACADName = New TextField (InterfaceFields, "xACADName")
		xPathName = New TextField (InterfaceFields, "xPathName")
		xWeight = New DoubleField (InterfaceFields, "xWeight")
		xVolume = New DoubleField (InterfaceFields, "xVolume")
		xCv = New DoubleField (InterfaceFields, "xCv")
		' The fields from here on belong to the visible options group and are created in their
		' display order.
		OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
		FlowDirection = New TextField (OptionsGroup, "FlowDirection")
		FlowDirectionControl = New XCardBox (FlowDirection)
		Type = New TextField (OptionsGroup, "Type")
		TypeControl = New XCardBox (Type)
		Indicator = New TextField (OptionsGroup, "Indicator")
		IndicatorControl = New XComboBox (Indicator)
		IntrinsicallySafe = New BooleanField (OptionsGroup, "IntrinsicallySafe")
		IntrinsicallySafeControl = New XCheckBox (IntrinsicallySafe)
		SealMaterial = New TextField (OptionsGroup, "SealMaterial")
		SealMaterialControl = New XComboBox (SealMaterial)
		xPN = New TextField (OptionsGroup, "xPN")
		xPNControl = New XTextBox (xPN)
		xDescription = New TextField (OptionsGroup, "xDescription")
		xDescriptionControl = New XMultilineTextBox (xDescription)
		xSupplier = New TextField (OptionsGroup, "xSupplier")
		xSupplierControl = New XTextBox (xSupplier)
		IsCustom = New BooleanField (OptionsGroup, "IsCustom")
		IsCustomControl = New XCheckBox (IsCustom)

        [Imports].Add((New StringClass("CalsaNexInterfaces")))
        EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
        ReferencedAssemblyPaths.Add((New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")))
        EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KDQonRmxvdyBEaXJlY3Rpb24NCmlmIFV0aWxzLklzSXNvKHhGdW5jdGlvbmFsaXR5LlZhbHVlKQ0KCVNlbGVjdCBDYXNlIEZsb3dEaXJlY3Rpb24uVmFsdWVBc1RleHQNCgkJQ2FzZSAiVXBzdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dVcA0KCQkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5TaWRlDQoJCUNhc2UgIkRvd25zdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dEb3duDQoJCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLkNlbnRlcg0KCUVuZCBTZWxlY3QNCglGbG93RGlyZWN0aW9uLlZpc2libGUgPSB0cnVlDQplbHNlDQoJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkVtcHR5DQoJRmxvd0RpcmVjdGlvbi5WaXNpYmxlID0gZmFsc2UNCmVuZCBpZg0KDQoNCg0KJ1NldCBDdXN0b20gVmlzaWJpbGl0eQ0KSW5kaWNhdG9yLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNCkludHJpbnNpY2FsbHlTYWZlLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNClNlYWxNYXRlcmlhbC5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQp4UE4uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4RGVzY3JpcHRpb24uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4U3VwcGxpZXIuRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQoNCklmIElzQ3VzdG9tLlZhbHVlID0gRmFsc2UgVGhlbiANCg0KDQoJDQoJJ0luZGljYXRvciBvcHRpb24gaXMgb25seSB2YWxpZCBmb3Igbm9ybWFsbHkgY2xvc2VkIHZhbHZlcw0KCUluZGljYXRvci5WaXNpYmxlID0gKFR5cGUuVmFsdWUgPSAiTm9ybWFsbHkgQ2xvc2VkIikNCgkNCgknSW50cmluc2ljYWxseSBzYWZlIG9wdGlvbnMgc2hvdWxkIG9ubHkgc2hvdyB3aGVuIGVsZWN0cm9uaWMgcG9zaXRpb24gc2Vuc29yIGlzIHNlbGVjdGVkDQoJSW50cmluc2ljYWxseVNhZmUuVmlzaWJsZSA9IChJbmRpY2F0b3IuVmlzaWJsZSBBbmQgSW5kaWNhdG9yLlZhbHVlID0gIkVsZWN0cm9uaWMgUG9zaXRpb24gU2Vuc29yIikNCgkNCgkNCgknQnVpbGQgUE4gYW5kIERlc2NyaXB0aW9uDQoJeERlc2NyaXB0aW9uLlZhbHVlID0gIlBORVVNQVRJQyBTSFVUT0ZGIFZBTFZFIg0KCXhTdXBwbGllci5WYWx1ZSA9ICJTV0FHRUxPSyINCgkNCglJZiBVdGlscy5Jc1B1cmdlKHhGdW5jdGlvbmFsaXR5LlZhbHVlKSBUaGVuDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAzIFBPUlQiDQoJCQ0KCQlJZiBUeXBlLlZhbHVlID0gIk5vcm1hbGx5IENsb3NlZCIgVGhlbg0KCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1UMkEtMy1DIg0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIE5DIg0KCQlFbHNlDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLVQyQS0zLU8iDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgTk8iDQoJCUVuZCBJZg0KCUVsc2UNCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIDIgUE9SVCINCgkJDQoJCUlmIFR5cGUuVmFsdWUgPSAiTm9ybWFsbHkgQ2xvc2VkIiBUaGVuDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLVQyQS0yLUMiDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgTkMiDQoJCUVsc2UNCgkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtVDJBLTItTyINCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBOTyINCgkJRW5kIElmDQoJRW5kIElmDQoJDQoJDQoJRGltIGRlc2lnbmF0b3JzIGFzIE5ldyBTeXN0ZW0uQ29sbGVjdGlvbnMuR2VuZXJpYy5MaXN0KG9mIFN0cmluZykNCgkNCglpZiBUeXBlLlZhbHVlID0gIk5vcm1hbGx5IENsb3NlZCIgVGhlbg0KCQlJZiBJbmRpY2F0b3IuVmFsdWUgPSAiSW5kaWNhdG9yIFN3aXRjaCIgVGhlbg0KCQkJJ3RoZSBpbmRpY2F0b3Igc3dpdGNoIE0gaW4gdGhlIFBOIGlzIGFkZGVkIHRvIHRoZSBDIGZvciBjbG9zZWQNCgkJCXhQTi5WYWx1ZSArPSAiTSINCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBJTkRJQ0FUT1IgU1dJVENIIg0KCQlFbHNlIElmIEluZGljYXRvci5WYWx1ZSA9ICJWaXN1YWwgSW5kaWNhdG9yIiBUaGVuDQoJCQlkZXNpZ25hdG9ycy5BZGQoIlBJIikNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBWSVNVQUwgSU5ESUNBVE9SIg0KCQlFbHNlIElmIEluZGljYXRvci5WYWx1ZSA9ICJFbGVjdHJvbmljIFBvc2l0aW9uIFNlbnNvciIgVEhlbg0KCQkJSWYgSW50cmluc2ljYWxseVNhZmUuVmFsdWUgPSB0cnVlIFRoZW4NCgkJCQlkZXNpZ25hdG9ycy5BZGQoIlBTLUlTIikNCgkJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgRUxFQ1RST05JQyBQT1NJVElPTiBTRU5TT1IsIElOVFJJTlNJQ0FMTFkgU0FGRSINCgkJCUVsc2UNCgkJCQlkZXNpZ25hdG9ycy5BZGQoIlBTIikNCgkJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgRUxFQ1RST05JQyBQT1NJVElPTiBTRU5TT1IiDQoJCQlFbmQgSWYNCgkJRW5kIElmDQoJRW5kIElmDQoJDQoJDQoJSWYgTWUuU2VhbE1hdGVyaWFsLlZhbHVlID0gIkthbHJleiIgdGhlbg0KCQlkZXNpZ25hdG9ycy5BZGQoIktaIikNCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEtBTFJFWiINCglFbmQgSWYNCgkNCglkZXNpZ25hdG9ycy5Tb3J0DQoJRm9yIGVhY2ggcyBhcyBTdHJpbmcgaW4gZGVzaWduYXRvcnMNCgkJeFBOLlZhbHVlID0geFBOLlZhbHVlQXNUeXBlICsgIi0iICsgcw0KCU5leHQNCgkNCgl4Tm9ybWFsbHlPcGVuLlZhbHVlID0gKFR5cGUuVmFsdWUgPSAiTm9ybWFsbHkgT3BlbiIpDQoJDQpFbmQgSWY="
        EncodedOnCodifyCode = "DQoNCg=="
        ' Page chain: properties page, then xPageOptions, then FinishPage, which is set on the
        ' options page below.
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

		'Pneumatic Valve Options page
		xPageOptions.LocalizedCaptions.Add(new LanguageTag("Pneumatic Valve Options", "eng"))
		xPageOptions.LocalizedDescriptions.Add(new LanguageTag("An on/off valve with a pneumatic actuator.", "eng"))
		xPageOptions.UseCustomCaption = True
		xPageOptions.Name = "xPageOptions"
		xPageOptions.EncodedOnLoadPageCode = "DQo="
		xPageOptions.NextPageName = "FinishPage"
		xPageOptions.Index = 2

		'Interface Fields
		InterfaceFields.Visible = False
		' These defaults hold until the change handler first runs. xFunctionality starts at 0 and
		' goes through the same Schem mapping as any other value.
		xFunctionality.Name = "xFunctionality"
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0
		xAllowFunctionality.Name = "xAllowFunctionality"
		xAllowFunctionality.Value = False
		xActuator.Name = "xActuator"
		xActuator.Max = 4
		xActuator.Min = 0
		' Default 1 within the range 0 to 4; no code in this class changes it afterwards.
		xActuator.Value = 1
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
		' Title, symbol, file and path names are fixed values for this valve; nothing in this
		' class rewrites them.
		xTitle.Value = "Pneumatic Valve"
		xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "ShutoffValve"
		xIsControlComponent.Name = "xIsControlComponent"
		xIsControlComponent.Value = True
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
		xSWName.Name = "xSWName"
		xSWName.Value = "PneumaticValve.sldasm"
		xACADName.Name = "xACADName"
		xACADName.Value = "PneumaticValve"
		xPathName.Name = "xPathName"
		xPathName.Value = "ShutoffValvePartPath"
		xWeight.Name = "xWeight"
		' Weight, volume and Cv are constants for this valve. The volume precision of 3 matches
		' the three decimal places of 0.007.
		xWeight.Value = 0.52
		xVolume.Name = "xVolume"
		xVolume.Precision = 3
		xVolume.Value = 0.007
		xCv.Name = "xCv"
		xCv.Value = 0.07
		InterfaceFields.Name = "InterfaceFields"

		OptionsGroup.LocalizedCaptions.Add(new LanguageTag("Options", "eng"))

		'Flow Direction Selection
		Dim FlowDirectionUpstream As New XComboBoxItem (FlowDirection, "Upstream", "arrow_up_blue.png")
		Dim FlowDirectionDownstream As New XComboBoxItem (FlowDirection, "Downstream", "arrow_down_blue.png")
		FlowDirection.Name = "FlowDirection"
		FlowDirection.LocalizedCaptions.Add(new LanguageTag("Flow Direction", "eng"))
		FlowDirection.LimitToList = True
		FlowDirection.ValueListImageHeight = 24
		FlowDirection.UseCustomCaption = True
		' The Downstream default yields ArrowDown and a Center top port once the functionality is
		' iso.
		FlowDirection.Value = "Downstream"

		'Pneumatic Valve Options
		Dim TypeNormallyClosed As New XComboBoxItem (Type, "Normally Closed", "NormallyClosed.png")
		Dim TypeNormallyOpen As New XComboBoxItem (Type, "Normally Open", "NormallyOpen.png")
		Type.Name = "Type"
		Type.LocalizedDescriptions.Add(new LanguageTag("Normally Closed valves are closed in their default state (no air pressure).  Normally Open valves are open in their default state.", "eng"))
		Type.LocalizedCaptions.Add(new LanguageTag("Type", "eng"))
		Type.LimitToList = True
		Type.UseCustomCaption = True
		' With the normally closed default, the indicator choice is visible on first load outside
		' custom mode.
		Type.Value = "Normally Closed"

		' The handler matches these item texts exactly; "None" falls through every indicator
		' branch and adds no code.
		Dim IndicatorNone As New XComboBoxItem (Indicator, "None", "")
		Dim IndicatorSwitch As New XComboBoxItem (Indicator, "Indicator Switch", "IndicatorSwitch.png")
		Dim IndicatorVisual As New XComboBoxItem (Indicator, "Visual Indicator", "VisualIndicator.png")
		Dim IndicatorPositionSensor As New XComboBoxItem (Indicator, "Electronic Position Sensor", "ElectronicPositionSensor.png")
		Indicator.Name = "Indicator"
		Indicator.LocalizedDescriptions.Add(new LanguageTag("Select an indicator type for the valve.  The indicator switch provides electronic indication of a normally closed valve's open position.  The visual indicator provides visual indication of a normally closed valve's open position with a pop-up button.  Electronic Position Sensors transmit a signal to an electrical device indicating the open position of pneumatically actuated valves.", "eng"))
		Indicator.LocalizedCaptions.Add(new LanguageTag("", "eng"))
		Indicator.LimitToList = True
		Indicator.ValueListImageHeight = 70
		Indicator.Value = "None"
		
		IntrinsicallySafe.Name = "IntrinsicallySafe"
		IntrinsicallySafe.LocalizedDescriptions.Add(new LanguageTag("The intrinsically safe option for the Electronic Position Sensor is designed for use in applications where intrinsically safe or nonincendive ratings are required, such as hazardous environments or media.", "eng"))
		IntrinsicallySafe.LocalizedCaptions.Add(new LanguageTag("Intrinsically Safe", "eng"))
		IntrinsicallySafe.UseCustomCaption = True
		IntrinsicallySafe.Value = False
		
		' Only the second entry changes the part number, adding KZ; FKM, the default, adds
		' nothing.
		Dim SealMaterialFKM As New XComboBoxItem (SealMaterial, "FKM", "")
		Dim SealMaterialKalrez As New XComboBoxItem (SealMaterial, "Kalrez", "")
		SealMaterial.Name = "SealMaterial"
		SealMaterial.LocalizedDescriptions.Add(new LanguageTag("The material of the stem seal.  Defualt is FKM.", "eng"))
		SealMaterial.LocalizedCaptions.Add(new LanguageTag("Seal Material", "eng"))
		SealMaterial.LimitToList = True
		SealMaterial.ValueListImageHeight = 0
		SealMaterial.UseCustomCaption = True
		SealMaterial.Value = "FKM"

		'Build Strings
		xPN.Enabled = False
		' PN, description and supplier start disabled, which matches the IsCustom default of
		' False. The handler enables all three together when Custom is on.
		xPN.Name = "xPN"
		xPN.LocalizedCaptions.Add(new LanguageTag("PN", "eng"))
		xPN.UseCustomCaption = True
		xPN.Value = ""

		xDescription.Enabled = False
		xDescription.Name = "xDescription"
		xDescription.LocalizedCaptions.Add(new LanguageTag("Description", "eng"))
		xDescription.UseCustomCaption = True
		xDescription.Value = ""

		xSupplier.Enabled = False
		xSupplier.Name = "xSupplier"
		xSupplier.LocalizedDescriptions.Add(new LanguageTag("The supplier of the component", "eng"))
		xSupplier.LocalizedCaptions.Add(new LanguageTag("Supplier", "eng"))
		xSupplier.UseCustomCaption = True
		' Replaced by the built supplier on the first non-custom change, and cleared when Custom
		' is turned on.
		xSupplier.Value = "BELVOTRA"


		IsCustom.Name = "IsCustom"
		IsCustom.LocalizedDescriptions.Add(new LanguageTag("Select to enter a custom 3rd party Pneumatic Valve", "eng"))
		IsCustom.LocalizedCaptions.Add(new LanguageTag("Custom", "eng"))
		IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
		IsCustom.UseCustomCaption = True
		IsCustom.Value = False
		
		OptionsGroup.UseCustomCaption = True
		OptionsGroup.Name = "OptionsGroup"

        ' The handlers are attached only after every default is assigned, so assigning those
        ' defaults does not run them.
        AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
        AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
        AddHandler Me.OnCodify, AddressOf Me_OnCodify
        AddHandler Me.OnChildValueChanged, AddressOf Me_OnChildValueChanged

        ' Cleared last, once all fields, defaults and handlers are in place.
        Initializing = False

	End Sub

	''' <summary>
	''' Turning Custom on empties PN, description and supplier, so the user starts from blank fields
	''' instead of the last built values. Turning it off clears nothing, and the next child change
	''' rebuilds all three.
	''' </summary>
	Public Sub IsCustom_ValueChanged (OldValue As Object, NewValue As Object)
        If IsCustom.Value = True Then
			xPN.Value = ""
			xDescription.Value = ""
			xSupplier.Value = ""
        End If        
        
	End Sub


	''' <summary>
	''' Attached in the constructor but does nothing; loading the page changes no fields.
	''' </summary>
	Public Sub xPageOptions_OnLoadPage()
    End Sub

	''' <summary>
	''' Attached in the constructor but does nothing.
	''' </summary>
	Public Sub Me_OnCodify()
    End Sub

	''' <summary>
	''' Recomputes all derived state in a fixed order. First the allowance flag, then the flow
	''' direction, then custom visibility. For non-custom valves it then sets the dependent option
	''' visibility, PN, description, supplier and xNormallyOpen. It reads only the current field
	''' values, never changedField or the old and new values, so the result is the same whichever
	''' field triggered it.
	''' </summary>
	Public Sub Me_OnChildValueChanged(sender As ConfiguratorProject, changedField As IGenericField, oldValue As Object, newValue As Object)
		
		' Bow, Iso, Purge, TBot and TTop variants allow functionality. Down, Empty, End, IO,
		' ManSpool, Spool, ThreeWay, Thru and Up variants do not, and neither does any other
		' value, through Case Else.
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
			Case Else
				xAllowFunctionality.Value = False
		End Select
		

		'Flow Direction
		If Utils.IsIso(xFunctionality.Value) Then
			' A text matching neither case leaves xMPCFlowDirection and xTopPort unchanged, though
			' the choice is still shown.
			Select Case FlowDirection.ValueAsText
				Case "Upstream"
					xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
					xTopPort.Value = TopPortType.Side
				Case "Downstream"
					xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
					xTopPort.Value = TopPortType.Center
			End Select
			FlowDirection.Visible = true
		Else
			' Only the direction is reset here; xTopPort and the user's FlowDirection value are
			' kept for when the functionality becomes iso again.
			xMPCFlowDirection.Value = MPCFlowDirection.Empty
			FlowDirection.Visible = false
		End If
		
		'Set Custom Visibility
		Indicator.Visible = Not IsCustom.Value
		IntrinsicallySafe.Visible = Not IsCustom.Value
		SealMaterial.Visible = Not IsCustom.Value
		' Enabled exactly when Custom is on. In custom mode the build block below is skipped, so
		' typed values survive later changes.
		xPN.Enabled = IsCustom.Value
		xDescription.Enabled = IsCustom.Value
		xSupplier.Enabled = IsCustom.Value
		
		If IsCustom.Value = False Then 
			
			
			'Indicator option is only valid for normally closed valves
			Indicator.Visible = (Type.Value = "Normally Closed")
			
			'Intrinsically safe options should only show when electronic position sensor is selected
			IntrinsicallySafe.Visible = (Indicator.Visible And Indicator.Value = "Electronic Position Sensor")
			

			'Build PN and Description
			xDescription.Value = "PNEUMATIC SHUTOFF VALVE"
			xSupplier.Value = "BELVOTRA"

			' IsPurge selects a 3-port base part and everything else gets a 2-port one. The base
			' PN ends in C for normally closed and O otherwise, and the description gains NC or NO
			' to match.
			If Utils.IsPurge(xFunctionality.Value) Then
				xDescription.Value += ", 3 PORT"
			
				If Type.Value = "Normally Closed" Then
					xPN.Value = "SS-MPC-T2A-3-C"
					xDescription.Value += ", NC"
				Else
					xPN.Value = "SS-MPC-T2A-3-O"
					xDescription.Value += ", NO"
				End If
			Else
				xDescription.Value += ", 2 PORT"
			
				If Type.Value = "Normally Closed" Then
					xPN.Value = "SS-MPC-T2A-2-C"
					xDescription.Value += ", NC"
				Else
					xPN.Value = "SS-MPC-T2A-2-O"
					xDescription.Value += ", NO"
				End If
			End If


			
			' Suffix codes are collected here and appended after sorting, so their order in the PN
			' is fixed by the sort. The description keeps its own fixed order instead.
			Dim designators As New System.Collections.Generic.List(Of String)
			
			If Type.Value = "Normally Closed" Then
				' M is attached directly to the base with no dash; for example, SS-MPC-T2A-2-C
				' becomes SS-MPC-T2A-2-CM.
				If Indicator.Value = "Indicator Switch" Then 'the indicator switch M in the PN is added to the C for closed
					xPN.Value += "M"
					xDescription.Value += ", INDICATOR SWITCH"
				ElseIf Indicator.Value = "Visual Indicator" Then
					designators.Add("PI")
					xDescription.Value += ", VISUAL INDICATOR"
				ElseIf Indicator.Value = "Electronic Position Sensor" THen
					If IntrinsicallySafe.Value = true Then
						' For example, a normally closed 2-port valve with the intrinsically safe
						' sensor and the KZ seal gives SS-MPC-T2A-2-C-KZ-PS-IS after sorting.
						designators.Add("PS-IS")
						xDescription.Value += ", ELECTRONIC POSITION SENSOR, INTRINSICALLY SAFE"
					Else
						designators.Add("PS")
						xDescription.Value += ", ELECTRONIC POSITION SENSOR"
					End If
				End If
			End If

			' The only non-default seal material, which adds KZ and its own description suffix.
			If Me.SealMaterial.Value = "Kalrez" Then
				designators.Add("KZ")
				xDescription.Value += ", KALREZ"
			End If
			
			' Worked example: a normally closed, 2-port valve with a visual indicator and the KZ
			' seal. It collects PI then KZ, sorts them to KZ, PI, and gives SS-MPC-T2A-2-C-KZ-PI.
			designators.Sort
			For each s As String in designators
				' Each pass appends a dash and the code to the current PN; with no designators the
				' base PN stands unchanged.
				xPN.Value = xPN.ValueAsType + "-" + s
			Next
			
			' The only place where xNormallyOpen follows Type, so it is refreshed only outside
			' custom mode.
			xNormallyOpen.Value = (Type.Value = "Normally Open")
			
		End If
		
	End Sub

	''' <summary>
	''' Bound through Handles to the base's OnUpdateSQLs event; it does nothing.
	''' </summary>
	Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs
	End Sub
End Class
