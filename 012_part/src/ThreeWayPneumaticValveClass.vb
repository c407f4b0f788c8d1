Imports Engine
Imports CalsaNexInterfaces

''' <summary>
''' Configurator for one valve component, built on a single options page with two groups. One group
''' holds hidden interface values that the rest of the program reads; the other holds the user's
''' choices and the generated part data. The constructor only creates fields, seeds defaults and
''' wires handlers. Every derived value (allow flag, port codes, part number, description, supplier)
''' is recomputed in Me_OnChildValueChanged.
''' </summary>
Public Class ThreeWayPneumaticValveClass
Inherits ConfiguratorProject

#Region "Constructor"
''' <summary>
''' The base constructor must run first, since every page and group below is created with Me or one
''' of them as parent. Objects are then built parent-first (page, group, field, control), properties
''' are set once all objects exist, and handlers are attached last.
''' </summary>
Public Sub New(parentConfigurator As ConfiguratorProject, path As String, owningApp As FileExtensions.KBAppEnum, name As String)
	MyBase.New(parentConfigurator, path, owningApp, name)
	
'CLEAN-INSERT
'Initialization of pages and fields
xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
' Each ...Control object wraps the field passed to it. Fields created without one
' (xAllowFunctionality, xIOFitting through xCv) get no input control and are only ever set in
' code.
xPageOptionsControl = New XPage(xPageOptions)
' Values in this group are exchanged with the surrounding program rather than edited by the user;
' the group is hidden further down.
InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")
' The integer in xFunctionality is compared against Schem members in Me_OnChildValueChanged to
' set xAllowFunctionality.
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
' User-facing choices go in this group. Their combo values are plain display strings, and the
' change handler matches those strings exactly.
OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
CommonPort = New TextField(OptionsGroup, "CommonPort")
CommonPortControl = New XComboBox(CommonPort)
ControlPort = New TextField(OptionsGroup, "ControlPort")
ControlPortControl = New XComboBox(ControlPort)
Indicator = New TextField(OptionsGroup, "Indicator")
IndicatorControl = New XComboBox(Indicator)
IntrinsicallySafe = New BooleanField(OptionsGroup, "IntrinsicallySafe")
IntrinsicallySafeControl = New XCheckBox(IntrinsicallySafe)
SealMaterial = New TextField(OptionsGroup, "SealMaterial")
SealMaterialControl = New XComboBox(SealMaterial)
' xPN, xDescription and xSupplier are outputs. The handler fills them in standard mode and enables
' them for typing only in custom mode.
xPN = New TextField(OptionsGroup, "xPN")
xPNControl = New XTextBox(xPN)
xDescription = New TextField(OptionsGroup, "xDescription")
xDescriptionControl = New XMultilineTextBox(xDescription)
xSupplier = New TextField(OptionsGroup, "xSupplier")
xSupplierControl = New XTextBox(xSupplier)
IsCustom = New BooleanField(OptionsGroup, "IsCustom")
IsCustomControl = New XCheckBox(IsCustom)
'ENDINSERT

'Property initializations
'CLEAN-INSERT
'Property initializations for pages and fields
[Imports].Add(New StringClass("CalsaNexInterfaces"))
' The encoded script text is stored on the project as given. Nothing in this class reads or
' decodes it.
EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
' This names the same library as the Imports entry above, as a file under the
' <ConfiguratorDirectory> token rather than an absolute path.
ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>" & "\" & "CalsaNexInterfaces.dll"))
' The encoded handler body is stored alongside the compiled Me_OnChildValueChanged below. Editing
' that method does not change this string, and editing this string does not change the registered
' handler.
EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkJvd0JvdFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uQm93VG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzb1RocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5NYW5TcG9vbA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlB1cmdlTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5TcG9vbA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRCb3RMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVEJvdFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJlZVdheUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRocmVlV2F5UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhydUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJ1UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJ1VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVFRvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5VcExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5VcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgRWxzZQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCkVuZCBTZWxlY3QNCg0KDQonaG9sZCBvcmlnaW5hbCBjb250cm9sIHBvcnQgaW4gdmFyaWFibGUNCkRpbSBvcmlnQ29udHJvbFBvcnQgYXMgU3RyaW5nID0gTWUuQ29udHJvbFBvcnQuVmFsdWVBc1RleHQNCidjbGVhciB2YWx1ZSBsaXN0DQpNZS5Db250cm9sUG9ydC5WYWx1ZUxpc3QuQ2xlYXIoKQ0KDQpJZiBNZS5Db21tb25Qb3J0LlZhbHVlID0gIlVwc3RyZWFtIFBvcnQiIFRoZW4NCgknY29udHJvbCBwb3J0IGNhbiBvbmx5IGJlIHRoZSBtYW5pZm9sZA0KCU1lLkNvbnRyb2xQb3J0LlNldFZhbHVlTGlzdCgiTWFuaWZvbGQgUG9ydCIpDQpFbHNlSWYgTWUuQ29tbW9uUG9ydC5WYWx1ZSA9ICJEb3duc3RyZWFtIFBvcnQiIFRoZW4NCglNZS5Db250cm9sUG9ydC5TZXRWYWx1ZUxpc3QoIk1hbmlmb2xkIFBvcnQiKQ0KRWxzZUlmIE1lLkNvbW1vblBvcnQuVmFsdWUgPSAiTWFuaWZvbGQgUG9ydCIgVGhlbg0KCU1lLkNvbnRyb2xQb3J0LlNldFZhbHVlTGlzdCgiVXBzdHJlYW0gUG9ydCIsICJEb3duc3RyZWFtIFBvcnQiKQ0KRW5kIElmDQoNCidpZiB0aGUgb3JpZ2luYWwgdmFsdWUgaXMgc3RpbGwgdGhlcmUgdGhlbiBzZXQgaXQgYmFjaw0KSWYgTm90IE1lLkNvbnRyb2xQb3J0LlZhbHVlTGlzdC5HZXRJdGVtV2l0aFByb3BlcnR5VmFsdWUoIkl0ZW0iLCBvcmlnQ29udHJvbFBvcnQpIElzIE5vdGhpbmcgIFRoZW4NCglNZS5Db250cm9sUG9ydC5WYWx1ZSA9IG9yaWdDb250cm9sUG9ydA0KRW5kIElmDQoNCg0KDQonQ29tbW9uUG9ydA0KU2VsZWN0IENhc2UgQ29tbW9uUG9ydC5WYWx1ZUFzVHlwZQ0KCUNhc2UgIlVwc3RyZWFtIFBvcnQiDQoJCU1lLnhDb21tb25Qb3J0LlZhbHVlID0gUG9ydC5VcHN0cmVhbVBvcnQNCglDYXNlICJEb3duc3RyZWFtIFBvcnQiDQoJCU1lLnhDb21tb25Qb3J0LlZhbHVlID0gUG9ydC5Eb3duc3RyZWFtUG9ydA0KCUNhc2UgIk1hbmlmb2xkIFBvcnQiDQoJCU1lLnhDb21tb25Qb3J0LlZhbHVlID0gUG9ydC5NYW5pZm9sZFBvcnQNCkVuZCBTZWxlY3QNCidDb250cm9sUG9ydA0KU2VsZWN0IENhc2UgQ29udHJvbFBvcnQuVmFsdWVBc1R5cGUNCglDYXNlICJVcHN0cmVhbSBQb3J0Ig0KCQlNZS54Q29udHJvbFBvcnQuVmFsdWUgPSBQb3J0LlVwc3RyZWFtUG9ydA0KCUNhc2UgIkRvd25zdHJlYW0gUG9ydCINCgkJTWUueENvbnRyb2xQb3J0LlZhbHVlID0gUG9ydC5Eb3duc3RyZWFtUG9ydA0KCUNhc2UgIk1hbmlmb2xkIFBvcnQiDQoJCU1lLnhDb250cm9sUG9ydC5WYWx1ZSA9IFBvcnQuTWFuaWZvbGRQb3J0DQpFbmQgU2VsZWN0DQoNCg0KJ1NldCBDdXN0b20gVmlzaWJpbGl0eQ0KSW5kaWNhdG9yLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNCkludHJpbnNpY2FsbHlTYWZlLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNClNlYWxNYXRlcmlhbC5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQp4UE4uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4RGVzY3JpcHRpb24uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4U3VwcGxpZXIuRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQoNCklmIElzQ3VzdG9tLlZhbHVlID0gRmFsc2UgVGhlbg0KCQ0KCSdJbnRyaW5zaWNhbGx5IHNhZmUgb3B0aW9ucyBzaG91bGQgb25seSBzaG93IHdoZW4gZWxlY3Ryb25pYyBwb3NpdGlvbiBzZW5zb3IgaXMgc2VsZWN0ZWQNCglJbnRyaW5zaWNhbGx5U2FmZS5WaXNpYmxlID0gKEluZGljYXRvci5WaXNpYmxlID0gdHJ1ZSBBbmQgSW5kaWNhdG9yLlZhbHVlID0gIkVsZWN0cm9uaWMgUG9zaXRpb24gU2Vuc29yIikNCgkNCgkNCgkNCgknQnVpbGQgUE4gYW5kIERlc2NyaXB0aW9uDQoJeERlc2NyaXB0aW9uLlZhbHVlID0gIlRIUkVFIFdBWSBQTkVVTUFUSUMgVkFMVkUiDQoJeFN1cHBsaWVyLlZhbHVlID0gIlNXQUdFTE9LIg0KCQ0KCUlmIENvbW1vblBvcnQuVmFsdWUgPSAiTWFuaWZvbGQgUG9ydCIgVGhlbg0KCQknVGhpcyBtZWFucyBjZW50ZXIgcG9ydA0KCQl4UE4uVmFsdWUgPSAiU1MtTVBDLVBTVi0zLUNDIg0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgQ09NTU9OIENFTlRFUiBQT1JUIg0KCUVsc2UNCgkJeFBOLlZhbHVlID0gIlNTLU1QQy1QU1YtMy1TQyINCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIENPTU1PTiBTSURFIFBPUlQiDQoJRW5kIElmDQoJDQoJDQoJDQoJRGltIGRlc2lnbmF0b3JzIGFzIE5ldyBTeXN0ZW0uQ29sbGVjdGlvbnMuR2VuZXJpYy5MaXN0KG9mIFN0cmluZykNCgkNCgkNCgkNCglJZiBJbmRpY2F0b3IuVmFsdWUgPSAiVmlzdWFsIEluZGljYXRvciIgVGhlbg0KCQlkZXNpZ25hdG9ycy5BZGQoIlBJIikNCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIFZJU1VBTCBJTkRJQ0FUT1IiDQoJRWxzZSBJZiBJbmRpY2F0b3IuVmFsdWUgPSAiRWxlY3Ryb25pYyBQb3NpdGlvbiBTZW5zb3IiIFRIZW4NCgkJSWYgSW50cmluc2ljYWxseVNhZmUuVmFsdWUgPSB0cnVlIFRoZW4NCgkJCWRlc2lnbmF0b3JzLkFkZCgiUFMtSVMiKQ0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEVMRUNUUk9OSUMgUE9TSVRJT04gU0VOU09SLCBJTlRSSU5TSUNBTExZIFNBRkUiDQoJCUVsc2UNCgkJCWRlc2lnbmF0b3JzLkFkZCgiUFMiKQ0KCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEVMRUNUUk9OSUMgUE9TSVRJT04gU0VOU09SIg0KCQlFbmQgSWYNCglFbmQgSWYNCgkNCgkNCglJZiBNZS5TZWFsTWF0ZXJpYWwuVmFsdWUgPSAiS2FscmV6IiB0aGVuDQoJCWRlc2lnbmF0b3JzLkFkZCgiS1oiKQ0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgS0FMUkVaIg0KCUVuZCBJZg0KCQ0KCWRlc2lnbmF0b3JzLlNvcnQNCglGb3IgZWFjaCBzIGFzIFN0cmluZyBpbiBkZXNpZ25hdG9ycw0KCQl4UE4uVmFsdWUgPSB4UE4uVmFsdWVBc1R5cGUgKyAiLSIgKyBzDQoJTmV4dA0KDQpFbmQgSWY="
' The stored codify script is paired with Me_OnCodify, which is empty.
EncodedOnCodifyCode = "DQoNCg=="
' Pages are chained by name: PropertiesPage leads to xPageOptions, which leads to FinishPage.
' Renaming a page breaks the chain unless these strings change too.
PropertiesPage.NextPageName = "xPageOptions"
PropertiesPage.IconFilename = "PROPERTY_32x32.png"
ConfigurationCode.Value = ""
Author.Value = ""
Description.Value = ""
' The customer fields start blank, with the selection set to its custom entry.
CustomerSelection.Value = "Custom..."
Customer.Value = ""
CustomerID.Value = ""
CustomerAddress.Value = ""
CustomerPhoneNumber.Value = ""
Note.Value = ""
FinishPage.IconFilename = "GREEN_CHECK_32.png"
PathToResults.Value = ""
CreateConfigurationFolder.Value = True
'ENDINSERT

'Property initializations for pages and fields
'CLEAN-INSERT
'Property initializations for pages and fields
xPageOptions.LocalizedCaptions.Add(New LanguageTag("3-Way Pneumatic Valve Options", "eng"))
xPageOptions.LocalizedDescriptions.Add(New LanguageTag("An on/off valve with a pneumatic actuator.", "eng"))
xPageOptions.UseCustomCaption = True
xPageOptions.Name = "xPageOptions"
' This encoded page-load script sits next to xPageOptions_OnLoadPage, which has an empty body.
xPageOptions.EncodedOnLoadPageCode = "DQo="
' This closes the page chain: the options page is followed by FinishPage.
xPageOptions.NextPageName = "FinishPage"
xPageOptions.Index = 2
' Hiding the group hides all interface fields at once. The handler still writes to them while they
' are hidden.
InterfaceFields.Visible = False
xFunctionality.Name = "xFunctionality"
' xFunctionality accepts 0 to 100 and starts at 0. The allow flag stays False unless the value
' equals one of the three ThreeWay Schem members.
xFunctionality.Max = 100
xFunctionality.Min = 0
xFunctionality.Value = 0
xAllowFunctionality.Name = "xAllowFunctionality"
xAllowFunctionality.Value = False
xActuator.Name = "xActuator"
' The integer interface fields declare Min and Max ranges here. Nothing in this class reads
' xActuator, xMPCFlowDirection, xIOFitting or xTopPort.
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
' The handler writes a Port member into xCommonPort. Until the first child change event fires, it
' keeps this default of 0 even though CommonPort already shows a text default.
xCommonPort.Max = 2
xCommonPort.Min = 0
xCommonPort.Value = 0
xControlPort.Name = "xControlPort"
' xControlPort mirrors xCommonPort for the normally-closed choice and is also written only by the
' handler.
xControlPort.Max = 2
xControlPort.Min = 0
xControlPort.Value = 0
xTitle.Name = "xTitle"
' The identifiers below are fixed strings describing this component to the host. No code here
' changes them.
xTitle.Value = "3-Way Pneumatic Valve"
xSymbolName.Name = "xSymbolName"
xSymbolName.Value = "ThreeWayValve"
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
xSWName.Value = "ThreeWayPneumaticValve.sldasm"
xACADName.Name = "xACADName"
xACADName.Value = "ThreeWayPneumaticValve"
xPathName.Name = "xPathName"
xPathName.Value = "ThreeWayPneumaticValvePartPath"
xWeight.Name = "xWeight"
xWeight.Precision = 3
' xWeight and xVolume round to 3 decimals. xCv sets no precision and keeps the field's own
' default.
xWeight.Value = 0.744
xVolume.Name = "xVolume"
xVolume.Precision = 3
xVolume.Value = 0.057
xCv.Name = "xCv"
xCv.Value = 0.06
InterfaceFields.Name = "InterfaceFields"
OptionsGroup.LocalizedCaptions.Add(New LanguageTag("Options", "eng"))
' Combo items are created with the field as their first argument and appear in creation order.
' Their texts are what the handler compares against, so renaming an item means editing the
' matching literals in Me_OnChildValueChanged.
Dim commonPortUpstreamItem As New XComboBoxItem(CommonPort, "Upstream Port", "")
Dim commonPortDownstreamItem As New XComboBoxItem(CommonPort, "Downstream Port", "")
Dim commonPortManifoldItem As New XComboBoxItem(CommonPort, "Manifold Port", "")
CommonPort.Name = "CommonPort"
CommonPort.LocalizedDescriptions.Add(New LanguageTag("The port that is open regardless of whether the valve is on or off", "eng"))
CommonPort.LocalizedCaptions.Add(New LanguageTag("Common Port", "eng"))
CommonPort.LimitToList = True
CommonPort.ValueListImageHeight = 0
CommonPort.UseCustomCaption = True
' The common port starts as Downstream. On the first change event, the handler then limits the NC
' list to Manifold Port only.
CommonPort.Value = "Downstream Port"
Dim controlPortUpstreamItem As New XComboBoxItem(ControlPort, "Upstream Port", "")
Dim controlPortDownstreamItem As New XComboBoxItem(ControlPort, "Downstream Port", "")
Dim controlPortManifoldItem As New XComboBoxItem(ControlPort, "Manifold Port", "")
ControlPort.Name = "ControlPort"
ControlPort.LocalizedDescriptions.Add(New LanguageTag("Choose the port that will act as the normally closed port", "eng"))
ControlPort.LocalizedCaptions.Add(New LanguageTag("NC Port", "eng"))
ControlPort.LimitToList = True
ControlPort.ValueListImageHeight = 0
ControlPort.UseCustomCaption = True
' The NC port default equals the common-port default. After the first list rebuild that text is no
' longer in the list, so the restore step skips it.
ControlPort.Value = "Downstream Port"
' Indicator items carry image file names, and ValueListImageHeight is 70 here against 0 for the
' image-less combos.
Dim indicatorNoneItem As New XComboBoxItem(Indicator, "None", "")
Dim indicatorVisualItem As New XComboBoxItem(Indicator, "Visual Indicator", "VisualIndicator.png")
Dim indicatorSensorItem As New XComboBoxItem(Indicator, "Electronic Position Sensor", "ElectronicPositionSensor.png")
Indicator.Name = "Indicator"
Indicator.LocalizedDescriptions.Add(New LanguageTag("Select an indicator type for the valve.  The visual indicator provides visual indication of a normally closed valve's open position with a pop-up button.  Electronic Position Sensors transmit a signal to an electrical device indicating the open position of pneumatically actuated valves.", "eng"))
Indicator.LocalizedCaptions.Add(New LanguageTag("", "eng"))
Indicator.LimitToList = True
Indicator.ValueListImageHeight = 70
Indicator.Value = "None"
' IntrinsicallySafe is only read when the indicator is the electronic position sensor. Otherwise
' its value is ignored.
IntrinsicallySafe.Name = "IntrinsicallySafe"
IntrinsicallySafe.LocalizedDescriptions.Add(New LanguageTag("The intrinsically safe option for the Electronic Position Sensor is designed for use in applications where intrinsically safe or nonincendive ratings are required, such as hazardous environments or media.", "eng"))
IntrinsicallySafe.LocalizedCaptions.Add(New LanguageTag("Intrinsically Safe", "eng"))
IntrinsicallySafe.UseCustomCaption = True
IntrinsicallySafe.Value = False
' Only the second seal item changes the output, adding a designator and a description phrase. FKM
' adds nothing.
Dim sealFkmItem As New XComboBoxItem(SealMaterial, "FKM", "")
Dim sealKalrezItem As New XComboBoxItem(SealMaterial, "Kalrez", "")
SealMaterial.Name = "SealMaterial"
SealMaterial.LocalizedDescriptions.Add(New LanguageTag("The material of the stem seal.  Defualt is FKM.", "eng"))
SealMaterial.LocalizedCaptions.Add(New LanguageTag("Seal Material", "eng"))
SealMaterial.LimitToList = True
SealMaterial.ValueListImageHeight = 0
SealMaterial.UseCustomCaption = True
SealMaterial.Value = "FKM"
' The output fields start disabled. From then on the handler sets Enabled equal to IsCustom.Value.
xPN.Enabled = False
xPN.Name = "xPN"
xPN.LocalizedDescriptions.Add(New LanguageTag("The Part Number of the component", "eng"))
xPN.LocalizedCaptions.Add(New LanguageTag("PN", "eng"))
xPN.UseCustomCaption = True
xPN.Value = ""
xDescription.Enabled = False
xDescription.Name = "xDescription"
xDescription.LocalizedDescriptions.Add(New LanguageTag("The description of the component", "eng"))
xDescription.LocalizedCaptions.Add(New LanguageTag("Description", "eng"))
xDescription.UseCustomCaption = True
xDescription.Value = ""
xSupplier.Enabled = False
xSupplier.Name = "xSupplier"
xSupplier.LocalizedDescriptions.Add(New LanguageTag("The supplier of the component", "eng"))
xSupplier.LocalizedCaptions.Add(New LanguageTag("Supplier", "eng"))
xSupplier.UseCustomCaption = True
' This seed supplier value is overwritten in standard mode on every change event and cleared when
' custom mode is switched on.
xSupplier.Value = "BELVOTRA"
IsCustom.Name = "IsCustom"
IsCustom.LocalizedDescriptions.Add(New LanguageTag("Select to enter a custom 3rd party 3-Way Pneumatic Valve", "eng"))
IsCustom.LocalizedCaptions.Add(New LanguageTag("Custom", "eng"))
' The encoded change script is stored next to the compiled IsCustom_ValueChanged, which is
' registered below. Each is edited separately from the other.
IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
IsCustom.UseCustomCaption = True
' This default is assigned before any handler is attached, so setting it never runs
' IsCustom_ValueChanged.
IsCustom.Value = False
OptionsGroup.UseCustomCaption = True
OptionsGroup.Name = "OptionsGroup"
'ENDINSERT

'Event handler registration
'CLEAN-INSERT
'Event handler registration for pages, fields and groups
AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
' Both page and field handlers are attached only after every default is assigned, so none of the
' assignments above trigger them.
AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
'ENDINSERT
AddHandler OnCodify, AddressOf Me_OnCodify
' This registration drives all recomputation. Without it, the port codes, visibility and part data
' would stay at their constructor defaults.
AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged

' Initializing is cleared only after all fields, defaults and handlers are in place.
Initializing = False
End Sub
#End Region

#Region "Interface"
'CLEAN-INSERT
'Event handler delegates for pages and fields
Public Sub IsCustom_ValueChanged(OldValue As Object, NewValue As Object)
' Switching to custom clears the generated outputs so the user can type their own. The standard
' rebuild in Me_OnChildValueChanged only runs while IsCustom is False, so the cleared fields stay
' empty. Switching back does nothing here; the next change event rebuilds them.
If IsCustom.Value = True Then
	xPN.Value = ""
	xDescription.Value = ""
	xSupplier.Value = ""
End If
End Sub

 ''' <summary>
 ''' The page-load handler is registered in the constructor but does nothing.
 ''' </summary>
 Public Sub xPageOptions_OnLoadPage()

End Sub

'ENDINSERT
Public Sub Me_OnCodify()
End Sub
''' <summary>
''' This ignores which field changed and its old and new values, and recomputes every derived value
''' from the current field state. Steps run in order: allow flag, NC port list, port codes, custom
''' visibility, then part number and description. The NC list must be rebuilt before the port codes
''' are mapped so that xControlPort reflects the restored value.
''' </summary>
Public Sub Me_OnChildValueChanged(sender As ConfiguratorProject, changedField As IGenericField, oldValue As Object, newValue As Object)
' Only the three ThreeWay members give True. Every other listed member, and any unlisted value via
' Case Else, gives False.
Select Case xFunctionality.ValueAsType
    Case Schem.BowBotLeft
		xAllowFunctionality.Value = False
	Case Schem.BowBotRight
		xAllowFunctionality.Value = False
	Case Schem.BowBotThru
		xAllowFunctionality.Value = False
	Case Schem.BowTopLeft
		xAllowFunctionality.Value = False
	Case Schem.BowTopRight
		xAllowFunctionality.Value = False
	Case Schem.BowTopThru
		xAllowFunctionality.Value = False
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
		xAllowFunctionality.Value = False
	Case Schem.IsoThru
		xAllowFunctionality.Value = False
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
		xAllowFunctionality.Value = False
	Case Schem.TBotRight
		xAllowFunctionality.Value = False
	Case Schem.TBotThru 	
		xAllowFunctionality.Value = False
	' These are the only branches that set the allow flag to True.
	Case Schem.ThreeWayLeft
		xAllowFunctionality.Value = True
	Case Schem.ThreeWayRight
		xAllowFunctionality.Value = True
	Case Schem.ThreeWayThru
		xAllowFunctionality.Value = True
	Case Schem.ThruLeft	
		xAllowFunctionality.Value = False
	Case Schem.ThruRight
		xAllowFunctionality.Value = False
	Case Schem.ThruThru		
		xAllowFunctionality.Value = False
	Case Schem.TTopLeft
		xAllowFunctionality.Value = False
	Case Schem.TTopRight
		xAllowFunctionality.Value = False
	Case Schem.TTopThru
		xAllowFunctionality.Value = False
	Case Schem.UpLeft
		xAllowFunctionality.Value = False
	Case Schem.UpRight
		xAllowFunctionality.Value = False
	Case Schem.UpThru
		xAllowFunctionality.Value = False
	' Any xFunctionality value outside the listed Schem members also gives False.
	Case Else
		xAllowFunctionality.Value = False
End Select

'hold original control port in variable
Dim origControlPort As String = Me.ControlPort.ValueAsText
'clear value list
Me.ControlPort.ValueList.Clear()

' A side common port (Upstream or Downstream) can only pair with Manifold as NC; a Manifold common
' port pairs with Upstream or Downstream. For example, with common Manifold and NC Downstream, the
' new list is Upstream, Downstream, so Downstream is found and restored. If common then changes to
' Upstream, the list becomes Manifold only and Downstream is not restored. Common text matching
' none of the three leaves the list empty.
If Me.CommonPort.Value = "Upstream Port" Then
	'control port can only be the manifold
	Me.ControlPort.SetValueList("Manifold Port")
ElseIf Me.CommonPort.Value = "Downstream Port" Then
	Me.ControlPort.SetValueList("Manifold Port")
ElseIf Me.CommonPort.Value = "Manifold Port" Then
	Me.ControlPort.SetValueList("Upstream Port", "Downstream Port")
End If

'if the original value is still there then set it back
If Not Me.ControlPort.ValueList.GetItemWithPropertyValue("Item", origControlPort) Is Nothing  Then
	Me.ControlPort.Value = origControlPort
End If



'CommonPort
Select Case CommonPort.ValueAsType
	Case "Upstream Port"
		Me.xCommonPort.Value = Port.UpstreamPort
	Case "Downstream Port"
		Me.xCommonPort.Value = Port.DownstreamPort
	Case "Manifold Port"
		Me.xCommonPort.Value = Port.ManifoldPort
End Select
'ControlPort
Select Case ControlPort.ValueAsType
	Case "Upstream Port"
		Me.xControlPort.Value = Port.UpstreamPort
	Case "Downstream Port"
		Me.xControlPort.Value = Port.DownstreamPort
	Case "Manifold Port"
		Me.xControlPort.Value = Port.ManifoldPort
End Select


'Set Custom Visibility
Indicator.Visible = Not IsCustom.Value
IntrinsicallySafe.Visible = Not IsCustom.Value
SealMaterial.Visible = Not IsCustom.Value
xPN.Enabled = IsCustom.Value
xDescription.Enabled = IsCustom.Value
xSupplier.Enabled = IsCustom.Value

' In standard mode the outputs are rebuilt from scratch on every change event, so any text a user
' typed while in custom mode is overwritten once custom is turned off.
If IsCustom.Value = False Then
		
	'Intrinsically safe options should only show when electronic position sensor is selected
	IntrinsicallySafe.Visible = (Indicator.Visible = true And Indicator.Value = "Electronic Position Sensor")
	
		
	'Build PN and Description
	xDescription.Value = "THREE WAY PNEUMATIC VALVE"
	' The description is reset to its base text first, so the appends below do not pile up across
	' events.
	xSupplier.Value = "BELVOTRA"
		
	' Manifold as common port selects the CC base number. Upstream or Downstream, and any other
	' text, falls to the SC base number.
	If CommonPort.Value = "Manifold Port" Then
		'This means center port
		xPN.Value = "SS-MPC-PSV-3-CC"
		' Description phrases follow a fixed order: port, then indicator, then seal. Part-number
		' suffixes follow the sorted designator order instead.
		xDescription.Value += ", COMMON CENTER PORT"
	Else
		xPN.Value = "SS-MPC-PSV-3-SC"
		xDescription.Value += ", COMMON SIDE PORT"
	End If
		
		
		
	' Designators are collected first and appended only after sorting, so the suffix order does
	' not depend on the order of the checks.
	Dim designators As New System.Collections.Generic.List(of String)
		
		
		
	' An indicator of None matches neither branch and adds no designator or phrase.
	If Indicator.Value = "Visual Indicator" Then
		designators.Add("PI")
		xDescription.Value += ", VISUAL INDICATOR"
	Else If Indicator.Value = "Electronic Position Sensor" Then
		' The safety flag picks between two designators, PS-IS and PS, which are never added
		' together.
		If IntrinsicallySafe.Value = true Then
			designators.Add("PS-IS")
			xDescription.Value += ", ELECTRONIC POSITION SENSOR, INTRINSICALLY SAFE"
		Else
			designators.Add("PS")
			xDescription.Value += ", ELECTRONIC POSITION SENSOR"
		End If
	End If
		
		
		
	' The comparison is an exact match on the second seal item's text, so that item and this
	' literal must agree.
	If Me.SealMaterial.Value = "Kalrez" then
		designators.Add("KZ")
		xDescription.Value += ", KALREZ"
	End If
		
	' Sorting the list of strings puts KZ before PI and PS. For example, sensor with safety plus
	' the second seal gives KZ, PS-IS, and the part number becomes SS-MPC-PSV-3-CC-KZ-PS-IS when
	' the common port is Manifold.
	designators.Sort
	For each s as String in designators
		' Each designator is appended with a hyphen. An empty list leaves the base part number
		' unchanged.
		xPN.Value = xPN.ValueAsType & "-" & s
	Next

End If
End Sub


''' <summary>
''' This handles the base class's OnUpdateSQLs event but does nothing.
''' </summary>
Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

End Sub

#End Region

'CLEAN-INSERT
Public WithEvents xPageOptions As ConfiguratorPage
''' <summary>
''' The public WithEvents fields below are assigned only in the constructor. The handlers reach
''' every field and control through them.
''' </summary>
Public WithEvents xPageOptionsControl As XPage

Public WithEvents InterfaceFields As ConfiguratorGroup
''' <summary>
''' xFunctionality is the only interface field the handler reads; it feeds the allow flag.
''' </summary>
Public WithEvents xFunctionality As IntegerField
Public WithEvents xFunctionalityControl As XTextBox
''' <summary>
''' xAllowFunctionality is written on every change event and never read in this class.
''' </summary>
Public WithEvents xAllowFunctionality As BooleanField
Public WithEvents xActuator As IntegerField
Public WithEvents xActuatorControl As XTextBox
Public WithEvents xMPCFlowDirection As IntegerField
Public WithEvents xMPCFlowDirectionControl As XTextBox
Public WithEvents xNormallyOpen As BooleanField
Public WithEvents xNormallyOpenControl As XCheckBox
''' <summary>
''' The Port codes mapped from the two combos are stored in xCommonPort and xControlPort.
''' </summary>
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
''' CommonPort's text value drives the NC list, the xCommonPort code and the base part number.
''' </summary>
Public WithEvents CommonPort As TextField
Public WithEvents CommonPortControl As XComboBox
''' <summary>
''' ControlPort's value list is rebuilt on every change event, depending on the common port.
''' </summary>
Public WithEvents ControlPort As TextField
Public WithEvents ControlPortControl As XComboBox
Public WithEvents Indicator As TextField
Public WithEvents IndicatorControl As XComboBox
Public WithEvents IntrinsicallySafe As BooleanField
Public WithEvents IntrinsicallySafeControl As XCheckBox
Public WithEvents SealMaterial As TextField
Public WithEvents SealMaterialControl As XComboBox
''' <summary>
''' xPN, xDescription and xSupplier are generated in standard mode and typed by the user in custom
''' mode.
''' </summary>
Public WithEvents xPN As TextField
Public WithEvents xPNControl As XTextBox
Public WithEvents xDescription As TextField
Public WithEvents xDescriptionControl As XMultilineTextBox
Public WithEvents xSupplier As TextField
Public WithEvents xSupplierControl As XTextBox
''' <summary>
''' IsCustom switches between generated and user-entered part data, and it has its own handler in
''' addition to the shared one.
''' </summary>
Public WithEvents IsCustom As BooleanField
Public WithEvents IsCustomControl As XCheckBox

'ENDINSERT

End Class
