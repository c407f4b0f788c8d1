Imports Engine
Imports CalsaNexInterfaces

Public Class ManualDiaphragmValveClass
    Inherits ConfiguratorProject
	
    ''' <summary>
    ''' Builds the whole configurator tree top-down: the options page, then its two groups, then
    ''' each field with its UI control, where every field names its parent. Parents must exist
    ''' before their children are created, so reordering these lines can pass an unset parent to a
    ''' constructor.
    ''' </summary>
    Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
        MyBase.new(parentConfigurator, path, owningApp, name)

		xPageOptions = New ConfiguratorPage(me, "xPageOptions")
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
		xIsControlComponentControl = New XCheckBox(xIsControlComponent)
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
		FlowDirectionControl = New XCardBox(FlowDirection)
		LockoutHandle = New BooleanField(OptionsGroup, "LockoutHandle")
		LockoutHandleControl = New XCheckBox(LockoutHandle)
		HandleColor = New TextField(OptionsGroup, "HandleColor")
		HandleColorControl = New XComboBox(HandleColor)
		xPN = New TextField(OptionsGroup, "xPN")
		xPNControl = New XTextBox(xPN)
		xDescription = New TextField(OptionsGroup, "xDescription")
		xDescriptionControl = New XMultilineTextBox(xDescription)
		xSupplier = New TextField(OptionsGroup, "xSupplier")
		xSupplierControl = New XTextBox(xSupplier)
		IsCustom = New BooleanField(OptionsGroup, "IsCustom")
		IsCustomControl = New XCheckBox(IsCustom)


        ' Adds an import of the CalsaNexInterfaces namespace to the project's stored code.
        ' It matches the Imports at the top of this file and the assembly reference added below.
        Me.Imports.Add(new Engine.StringClass("CalsaNexInterfaces"))

		' The project's raw code is held as one encoded string. Any edit has to re-encode the
		' whole text, not patch it in place.
		Me.EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="

        ' The assembly path starts with a <ConfiguratorDirectory> token, not an absolute folder,
        ' so the reference is not tied to one machine's layout.
        Me.ReferencedAssemblyPaths.Add(New Engine.StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))

		' Encoded event code is stored alongside the compiled Me_OnChildValueChanged handler that
		' is wired at the end of this constructor.
		Me.EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KDQoNCmlmIFV0aWxzLklzSXNvKHhGdW5jdGlvbmFsaXR5LlZhbHVlKQ0KCVNlbGVjdCBDYXNlIEZsb3dEaXJlY3Rpb24uVmFsdWVBc1RleHQNCgkJQ2FzZSAiVXBzdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dVcA0KCQkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5TaWRlDQoJCUNhc2UgIkRvd25zdHJlYW0iDQoJCQl4TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dEb3duDQoJCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLkNlbnRlcg0KCUVuZCBTZWxlY3QNCglGbG93RGlyZWN0aW9uLlZpc2libGUgPSB0cnVlDQplbHNlDQoJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkVtcHR5DQoJRmxvd0RpcmVjdGlvbi5WaXNpYmxlID0gZmFsc2UNCmVuZCBpZg0KDQoNCg0KDQonU2V0IEN1c3RvbSBWaXNpYmlsaXR5DQpMb2Nrb3V0SGFuZGxlLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNCkhhbmRsZUNvbG9yLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNCnhQTi5FbmFibGVkID0gSXNDdXN0b20uVmFsdWUNCnhEZXNjcmlwdGlvbi5FbmFibGVkID0gSXNDdXN0b20uVmFsdWUNCnhTdXBwbGllci5FbmFibGVkID0gSXNDdXN0b20uVmFsdWUNCg0KSWYgSXNDdXN0b20uVmFsdWUgPSBGYWxzZSBUaGVuIA0KCQ0KCSdidWlsZCBQTiBhbmQgZGVzY3JpcHRpb24NCgl4RGVzY3JpcHRpb24uVmFsdWUgPSAiTUFOVUFMIERJQVBIUkFHTSBWQUxWRSINCgl4U3VwcGxpZXIuVmFsdWUgPSAiU1dBR0VMT0siDQoJDQoJSWYgVXRpbHMuSXNQdXJnZSh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgVGhlbg0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMyBQT1JUIg0KCQ0KCQlJZiBMb2Nrb3V0SGFuZGxlLlZhbHVlID0gVHJ1ZSBUaGVuDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURQSEwtMyINCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBMT0NLT1VUIEhBTkRMRSINCgkJRWxzZSAgJ0RJUkVDVElPTkFMDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURQSC0zIg0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIERJUkVDVElPTkFMIEhBTkRMRSINCgkJRW5kIElmDQoJRWxzZQ0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMiBQT1JUIg0KCQ0KCQlJZiBMb2Nrb3V0SGFuZGxlLlZhbHVlID0gVHJ1ZSBUaGVuDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURQSEwtMiINCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBMT0NLT1VUIEhBTkRMRSINCgkJRWxzZSAgJ0RJUkVDVElPTkFMDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURQSC0yIgkNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBESVJFQ1RJT05BTCBIQU5ETEUiDQoJCUVuZCBJZg0KCUVuZCBJZg0KCQ0KCURpbSBkZXNpZ25hdG9ycyBhcyBOZXcgU3lzdGVtLkNvbGxlY3Rpb25zLkdlbmVyaWMuTGlzdChvZiBTdHJpbmcpDQoJDQoJU2VsZWN0IENhc2UgTWUuSGFuZGxlQ29sb3IuVmFsdWVBc1R5cGUNCgkJQ2FzZSAiQmxhY2siDQoJCQknZG8gbm90aGluZy4gIGJsYWNrIGlzIHN0YW5kYXJkDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgQkxBQ0sgSEFORExFIg0KCQlDYXNlICJCbHVlIg0KCQkJZGVzaWduYXRvcnMuQWRkICgiQkwiKQ0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEJMVUUgSEFORExFIg0KCQlDYXNlICJHcmVlbiINCgkJCWRlc2lnbmF0b3JzLkFkZCAoIkdSIikNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBHUkVFTiBIQU5ETEUiDQoJCUNhc2UgIk9yYW5nZSINCgkJCWRlc2lnbmF0b3JzLkFkZCAoIk9HIikNCgkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBPUkFOR0UgSEFORExFIg0KCQlDYXNlICJSZWQiDQoJCQlkZXNpZ25hdG9ycy5BZGQgKCJSRCIpDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgUkVEIEhBTkRMRSINCgkJQ2FzZSAiV2hpdGUiDQoJCQlkZXNpZ25hdG9ycy5BZGQgKCJXSCIpDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgV0hJVEUgSEFORExFIg0KCQlDYXNlICJZZWxsb3ciDQoJCQlkZXNpZ25hdG9ycy5BZGQgKCJZVyIpDQoJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgWUVMTE9XIEhBTkRMRSINCglFbmQgU2VsZWN0DQoJDQoJDQoJZGVzaWduYXRvcnMuU29ydA0KCUZvciBlYWNoIHMgYXMgU3RyaW5nIGluIGRlc2lnbmF0b3JzDQoJCXhQTi5WYWx1ZSA9IHhQTi5WYWx1ZUFzVHlwZSArICItIiArIHMNCglOZXh0DQoNCkVuZCBJZg0KDQoNCg0KJ3NldCBwYXRoDQpJZiBNZS5Mb2Nrb3V0SGFuZGxlLlZhbHVlID0gVHJ1ZQ0KCXhQYXRoTmFtZS5WYWx1ZSA9ICJEaWFwaHJhZ21WYWx2ZUxvY2tpbmdQYXJ0UGF0aCINCgl4U1dOYW1lLlZhbHVlID0gIk1hbnVhbERpYXBocmFnbVZhbHZlTE9UTy5zbGRhc20iDQpFbHNlDQoJeFBhdGhOYW1lLlZhbHVlID0gIkRpYXBocmFnbVZhbHZlRGlyZWN0aW9uYWxQYXJ0UGF0aCINCgl4U1dOYW1lLlZhbHVlID0gIk1hbnVhbERpYXBocmFnbVZhbHZlLnNsZGFzbSINCkVuZCBJZg0KDQo="

		Me.EncodedOnCodifyCode = "DQoNCg=="

		' Page flow is Properties, then xPageOptions, then FinishPage. The chain is set here and
		' by xPageOptions.NextPageName below, so renaming a page means updating both links.
		Me.PropertiesPage.NextPageName = "xPageOptions"
		Me.PropertiesPage.IconFilename = "PROPERTY_32x32.png"


		Me.ConfigurationCode.Value = ""
		Me.Author.Value = ""
		Me.Description.Value = ""
		' The customer selection starts on "Custom..." and every customer detail field is empty.
		Me.CustomerSelection.Value = "Custom..."
		Me.Customer.Value = ""
		Me.CustomerID.Value = ""
		Me.CustomerAddress.Value = ""
		Me.CustomerPhoneNumber.Value = ""
		Me.Note.Value = ""
		
		Me.FinishPage.IconFilename = "GREEN_CHECK_32.png"
		Me.PathToResults.Value = ""
		' A configuration folder is created by default, and PathToResults is left empty.
		Me.CreateConfigurationFolder.Value = true


		Me.xPageOptions.LocalizedCaptions.Add(new LanguageTag("Manual Diaphragm Valve Options","eng"))

		Me.xPageOptions.LocalizedDescriptions.Add(new LanguageTag("A manual high-pressure valve with LOTO and handle color options.","eng"))

		Me.xPageOptions.UseCustomCaption = true
		Me.xPageOptions.Name = "xPageOptions"
		Me.xPageOptions.EncodedOnLoadPageCode = "DQo="
		Me.xPageOptions.NextPageName = "FinishPage"
		' Index 2 places the options page after the properties page in the page sequence.
		Me.xPageOptions.Index = 2

		' Hiding InterfaceFields means the user sees only OptionsGroup. Me_OnChildValueChanged
		' still writes several hidden fields: xAllowFunctionality, xMPCFlowDirection, xTopPort,
		' xPathName and xSWName.
		Me.InterfaceFields.Visible = false
		xFunctionality.Name = "xFunctionality"
		' xFunctionality accepts 0 to 100 and starts at 0. It is the value the change handler
		' switches on to set xAllowFunctionality and to decide whether FlowDirection is shown.
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0
		xAllowFunctionality.Name = "xAllowFunctionality"
		xAllowFunctionality.Value = False
		xActuator.Name = "xActuator"
		' xActuator accepts 0 to 4 and defaults to 3. No handler in this class ever changes it.
		xActuator.Max = 4
		xActuator.Min = 0
		xActuator.Value = 3
		xMPCFlowDirection.Name = "xMPCFlowDirection"
		' xMPCFlowDirection and xTopPort are limited to 0 to 2. The handler only ever assigns them
		' members of MPCFlowDirection and TopPortType.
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
		' Title, symbol name and ACAD name are fixed defaults. Unlike xSWName and xPathName, the
		' handler never rewrites them.
		xTitle.Value = "Manual Diaphragm Valve"
		xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "DiaphragmValve"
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
		' xSWName and xPathName start empty. They are filled in by the final block of
		' Me_OnChildValueChanged, which always runs whatever the custom setting.
		xSWName.Value = ""
		xACADName.Name = "xACADName"
		xACADName.Value = "ManualDiaphragmValve"
		xPathName.Name = "xPathName"
		xPathName.Value = ""
		xWeight.Name = "xWeight"
		' Weight, volume and Cv are constant defaults. xVolume keeps 3 decimal places so that
		' 0.035 is held at full precision.
		xWeight.Value = 0.41
		xVolume.Name = "xVolume"
		xVolume.Precision = 3
		xVolume.Value = 0.035
		xCv.Name = "xCv"
		xCv.Value = 0.1

		Me.InterfaceFields.Name = "InterfaceFields"
		Me.OptionsGroup.LocalizedCaptions.Add(new LanguageTag("Options","eng"))

		' The two card items here are the only FlowDirection values, because LimitToList is True
		' below. They match the "Upstream" and "Downstream" branches in the change handler
		' exactly, so renaming an item without updating that Select Case would leave the flow
		' fields unset.
		Dim FlowDirectionItem0 As New XComboBoxItem(FlowDirection, "Upstream", "arrow_up_blue.png")
		Dim FlowDirectionItem1 As New XComboBoxItem(FlowDirection, "Downstream", "arrow_down_blue.png")
		FlowDirection.Name = "FlowDirection"
		FlowDirection.LocalizedCaptions.Add(new LanguageTag("Flow Direction","eng"))
		FlowDirection.LimitToList = true
		FlowDirection.ValueListImageHeight = 24
		FlowDirection.UseCustomCaption = true
		' "Downstream" is the default. For an ISO-type functionality this yields
		' MPCFlowDirection.ArrowDown with TopPortType.Center.
		FlowDirection.Value = "Downstream"

		LockoutHandle.Name = "LockoutHandle"
		LockoutHandle.LocalizedDescriptions.Add(new LanguageTag("Select this option to use an integral lockout handle.","eng"))

		LockoutHandle.LocalizedCaptions.Add(new LanguageTag("Lockout Handle","eng"))

		LockoutHandle.UseCustomCaption = true
		' False selects the directional part: base PN SS-MPC-DPH-n and the non-LOTO model file.
		LockoutHandle.Value = False

		' Seven colour items. Every colour except Black maps to a two-letter PN designator in the
		' change handler, so the item text must match those Case strings letter for letter.
		Dim HandleColorItem0 As New XComboBoxItem(HandleColor, "Black", "Black.png")
		Dim HandleColorItem1 As New XComboBoxItem(HandleColor, "Blue", "Blue.png")
		Dim HandleColorItem2 As New XComboBoxItem(HandleColor, "Green", "Green.png")
		Dim HandleColorItem3 As New XComboBoxItem(HandleColor, "Orange", "Orange.png")
		Dim HandleColorItem4 As New XComboBoxItem(HandleColor, "Red", "Red.png")
		Dim HandleColorItem5 As New XComboBoxItem(HandleColor, "White", "White.png")
		Dim HandleColorItem6 As New XComboBoxItem(HandleColor, "Yellow", "Yellow.png")
		HandleColor.Name = "HandleColor"
		HandleColor.LocalizedDescriptions.Add(new LanguageTag("Select the color of the handle.  Standard color is black.","eng"))

		HandleColor.LocalizedCaptions.Add(new LanguageTag("Handle Color","eng"))

		HandleColor.LimitToList = true
		HandleColor.UseCustomCaption = true
		' Black is the default. It adds only ", BLACK HANDLE" to the description and no PN suffix.
		HandleColor.Value = "Black"

		' The PN, description and supplier boxes are read-only by default. The handler enables
		' them only while IsCustom is True, so generated values cannot be edited in standard mode.
		xPN.Enabled = false
		xPN.Name = "xPN"
		xPN.LocalizedCaptions.Add(new LanguageTag("PN","eng"))

		xPN.UseCustomCaption = true
		xPN.Value = ""

		xDescription.Enabled = false
		xDescription.Name = "xDescription"
		xDescription.LocalizedCaptions.Add(new LanguageTag("Description","eng"))

		xDescription.UseCustomCaption = true
		xDescription.Value = ""

		xSupplier.Enabled = false
		xSupplier.Name = "xSupplier"
		xSupplier.LocalizedDescriptions.Add(new LanguageTag("The supplier of the component","eng"))

		xSupplier.LocalizedCaptions.Add(new LanguageTag("Supplier","eng"))

		xSupplier.UseCustomCaption = true
		' The supplier starts at the fixed supplier name, which the handler also writes whenever
		' IsCustom is False.
		xSupplier.Value = "SWAGELOK"

		IsCustom.Name = "IsCustom"
		IsCustom.LocalizedDescriptions.Add(new LanguageTag("Select to enter a custom 3rd party Manual Diaphragm Valve","eng"))

		IsCustom.LocalizedCaptions.Add(new LanguageTag("Custom","eng"))

		' Encoded value-changed code is stored for IsCustom. The compiled IsCustom_ValueChanged
		' handler is wired below.
		IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
		IsCustom.UseCustomCaption = true
		IsCustom.Value = False

		OptionsGroup.UseCustomCaption = true
		OptionsGroup.Name = "OptionsGroup"

        ' The handlers are attached only after every field has its default value, so setting those
        ' defaults above does not run the handlers against a half-built tree.
        AddHandler Me.IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
        AddHandler Me.xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
        AddHandler Me.OnCodify, AddressOf Me_OnCodify
        AddHandler Me.OnChildValueChanged, AddressOf Me_OnChildValueChanged

        ' Initializing is cleared as the very last step, once all fields, defaults and handlers
        ' are in place.
        Me.Initializing = false
    End Sub
	''' <summary>
	''' Runs on each IsCustom change but acts only when it turns True. It blanks PN, description and
	''' supplier so that generated standard text does not stay in the now-editable boxes. Turning
	''' IsCustom off leaves them blank until the next Me_OnChildValueChanged run regenerates them.
	''' </summary>
	Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
if IsCustom.Value = True then
	xPN.Value = ""
	xDescription.Value = ""
	xSupplier.Value = ""
end if
End Sub
	''' <summary>
	''' Wired to the options page's OnLoadPage in the constructor. The body is empty, so loading the
	''' page changes no field.
	''' </summary>
	Public Sub xPageOptions_OnLoadPage()
	
End Sub
	''' <summary>
	''' Wired to OnCodify. The body is empty, so codifying changes no field here.
	''' </summary>
	Public Sub Me_OnCodify()
	
End Sub
	''' <summary>
	''' Runs after any child field changes and recomputes every derived value from scratch in a
	''' fixed order. The order is the allow flag, then flow direction and top port, then visibility
	''' and enabled state, then the standard PN, description and supplier, and finally the model
	''' path and file name. Each run overwrites rather than adds to earlier results.
	''' </summary>
	Public Sub Me_OnChildValueChanged(sender As ConfiguratorProject, changedField As IGenericField, oldValue As Object, newValue As Object)
	' Sets xAllowFunctionality from xFunctionality's Schem value. It is True for Iso, IsoThru, the
	' Purge, TBot, TTop and BowBot/BowTop variants, and False for all others. Any value with no
	' listed case, including numbers outside Schem, falls to Case Else and gets False.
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




' Shows FlowDirection only when Utils.IsIso accepts the functionality. For example, with Upstream
' selected, xMPCFlowDirection becomes ArrowUp and xTopPort becomes Side. Text matching neither
' case leaves both fields unchanged.
if Utils.IsIso(xFunctionality.Value) Then
	Select Case FlowDirection.ValueAsText
		Case "Upstream"
			xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
			xTopPort.Value = TopPortType.Side
		Case "Downstream"
			xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
			xTopPort.Value = TopPortType.Center
	End Select
	FlowDirection.Visible = true
else
	' The else branch resets only xMPCFlowDirection to Empty and hides the selector. xTopPort
	' keeps whatever an earlier ISO run assigned.
	xMPCFlowDirection.Value = MPCFlowDirection.Empty
	FlowDirection.Visible = false
end if



'Set Custom Visibility
LockoutHandle.Visible = Not IsCustom.Value
' In custom mode the standard options are hidden and the PN, description and supplier boxes become
' editable. In standard mode the reverse holds.
HandleColor.Visible = Not IsCustom.Value
xPN.Enabled = IsCustom.Value
xDescription.Enabled = IsCustom.Value
xSupplier.Enabled = IsCustom.Value

' The standard build is skipped entirely in custom mode, so any user-typed PN, description or
' supplier survives later field changes.
If IsCustom.Value = False Then 
	
	'build PN and description
	xDescription.Value = "MANUAL DIAPHRAGM VALVE"
	' The description and supplier are reset to their base values before any += below. Without
	' this, each handler run would append the port, handle and colour text again.
	xSupplier.Value = "SWAGELOK"
	
	' The port count follows Utils.IsPurge: 3 ports when it is true, otherwise 2. The lockout
	' choice picks DPHL or DPH in the part number. Each branch assigns xPN outright, which clears
	' any colour suffix left by an earlier run.
	If Utils.IsPurge(xFunctionality.Value) Then
		xDescription.Value += ", 3 PORT"
		
		If LockoutHandle.Value = True Then
			xPN.Value = "SS-MPC-DPHL-3"
			xDescription.Value += ", LOCKOUT HANDLE"
		Else  'DIRECTIONAL
			xPN.Value = "SS-MPC-DPH-3"
			xDescription.Value += ", DIRECTIONAL HANDLE"
		End If
	Else
		xDescription.Value += ", 2 PORT"
		
		' For example, a non-purge functionality with a lockout handle gives PN SS-MPC-DPHL-2 and
		' description "MANUAL DIAPHRAGM VALVE, 2 PORT, LOCKOUT HANDLE".
		If LockoutHandle.Value = True Then
			xPN.Value = "SS-MPC-DPHL-2"
			xDescription.Value += ", LOCKOUT HANDLE"
		Else  'DIRECTIONAL
			xPN.Value = "SS-MPC-DPH-2"		
			xDescription.Value += ", DIRECTIONAL HANDLE"
		End If
	End If
	
' Collects the PN suffix codes from the selected options. It is rebuilt empty on every run.
Dim designators as New System.Collections.Generic.List(of String)
	
	' The colour adds a description phrase and, except for Black, a two-letter designator. A value
	' matching no case adds neither.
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
		Case "White"
			designators.Add ("WH")
			xDescription.Value += ", WHITE HANDLE"
		Case "Yellow"
			designators.Add ("YW")
			xDescription.Value += ", YELLOW HANDLE"
	End Select
	
	
	' Designators are appended in sorted order, each after a hyphen. For example, a Red handle on
	' SS-MPC-DPHL-2 gives SS-MPC-DPHL-2-RD. With one colour choice the list holds at most one
	' code.
	designators.Sort
	For each s as String in designators
		xPN.Value = xPN.ValueAsType & "-" & s
	Next

End If



'set path
If Me.LockoutHandle.Value = True Then
	' The model path and file name depend only on LockoutHandle. This block runs even in custom
	' mode, where the hidden LockoutHandle keeps its last value and still chooses between the LOTO
	' and directional assemblies.
	xPathName.Value = "DiaphragmValveLockingPartPath"
	xSWName.Value = "ManualDiaphragmValveLOTO.sldasm"
Else
	xPathName.Value = "DiaphragmValveDirectionalPartPath"
	xSWName.Value = "ManualDiaphragmValve.sldasm"
End If

End Sub



    ''' <summary>
    ''' Handles the base class's OnUpdateSQLs event through Handles rather than AddHandler. The body
    ''' is empty, so no referenced fields are updated here.
    ''' </summary>
    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

    End Sub


	''' <summary>
	''' Every field is declared WithEvents, and each input field is paired with the UI control the
	''' constructor builds for it. Hidden interface fields such as xIOFitting, xTopPort and
	''' xAdapterID have no control.
	''' </summary>
	Public WithEvents xPageOptions As ConfiguratorPage
	Public WithEvents xPageOptionsControl As XPage
	Public WithEvents InterfaceFields As ConfiguratorGroup
	Public WithEvents xFunctionality As IntegerField
	Public WithEvents xFunctionalityControl As XTextBox
	''' <summary>
	''' xAllowFunctionality has no control and is set only by the Select Case at the start of the
	''' change handler.
	''' </summary>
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
	Public WithEvents xIsControlComponentControl As XCheckBox
	Public WithEvents xIOFitting As IntegerField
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
	''' FlowDirection is shown through a card box with images, not the combo box that HandleColor
	''' uses.
	''' </summary>
	Public WithEvents FlowDirection As TextField
	Public WithEvents FlowDirectionControl As XCardBox
	Public WithEvents LockoutHandle As BooleanField
	Public WithEvents LockoutHandleControl As XCheckBox
	Public WithEvents HandleColor As TextField
	Public WithEvents HandleColorControl As XComboBox
	''' <summary>
	''' xPN, xDescription and xSupplier are generated in standard mode and typed by the user in
	''' custom mode. IsCustom decides which, and its ValueChanged handler clears them when custom
	''' mode is switched on.
	''' </summary>
	Public WithEvents xPN As TextField
	Public WithEvents xPNControl As XTextBox
	Public WithEvents xDescription As TextField
	Public WithEvents xDescriptionControl As XMultilineTextBox
	Public WithEvents xSupplier As TextField
	Public WithEvents xSupplierControl As XTextBox
	Public WithEvents IsCustom As BooleanField
	Public WithEvents IsCustomControl As XCheckBox
End Class
