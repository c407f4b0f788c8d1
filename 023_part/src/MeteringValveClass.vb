Imports CalsaNexInterfaces

''' <summary>
''' Builds a one-page configurator for a metering valve and keeps its derived outputs in step with
''' the user's choices. The constructor allocates every field and control, sets their ranges and
''' defaults, and records an import and an assembly reference. It then attaches the handlers and
''' clears Initializing last. Me_OnChildValueChanged does the main work: it ignores which field
''' changed and recomputes everything from current values, in a fixed order: the allowance flag,
''' flow direction and top port, visibility, part number and description, then file names.
''' IsCustom_ValueChanged only blanks the three text outputs when custom entry is switched on. The
''' hidden InterfaceFields group holds the values exchanged with the interface, while the visible
''' OptionsGroup holds the user's picks and the derived text.
''' </summary>
Public Class MeteringValveClass
    Inherits Engine.ConfiguratorProject

#Region "Constructor"

    ''' <summary>
    ''' Order matters here: each group is created before the fields that name it as parent, and
    ''' handlers are attached only after every field has its default.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As Engine.ConfiguratorProject, ByVal path As String, ByVal owningApp As Engine.FileExtensions.KBAppEnum, ByVal name As String)

        'Call the base constructor to allocate this configurator.
        MyBase.New(parentConfigurator, path, owningApp, name)

#Region "Object Allocation"

        ' Allocation follows the tree: the page, then each group with the page as parent, then
        ' each field with its group, then each control with its field, so no constructor receives
        ' a parent that is still Nothing.
        Me.xPageOptions = New Engine.ConfiguratorPage(Me, "xPageOptions")
        Me.xPageOptionsControl = New Engine.XPage(Me.xPageOptions)
        ' InterfaceFields and OptionsGroup both hang off xPageOptions; only OptionsGroup stays
        ' visible, as set further down.
        Me.InterfaceFields = New Engine.ConfiguratorGroup(Me.xPageOptions, "InterfaceFields")
        ' Not every interface field gets a control: xAllowFunctionality, xIsControlComponent,
        ' xIOFitting, xTopPort, xAdapterID, the name fields and the three doubles have none.
        Me.xFunctionality = New Engine.IntegerField(Me.InterfaceFields, "xFunctionality")
        Me.xFunctionalityControl = New Engine.XTextBox(Me.xFunctionality)
        Me.xAllowFunctionality = New Engine.BooleanField(Me.InterfaceFields, "xAllowFunctionality")
        Me.xActuator = New Engine.IntegerField(Me.InterfaceFields, "xActuator")
        Me.xActuatorControl = New Engine.XTextBox(Me.xActuator)
        Me.xMPCFlowDirection = New Engine.IntegerField(Me.InterfaceFields, "xMPCFlowDirection")
        Me.xMPCFlowDirectionControl = New Engine.XTextBox(Me.xMPCFlowDirection)
        Me.xNormallyOpen = New Engine.BooleanField(Me.InterfaceFields, "xNormallyOpen")
        Me.xNormallyOpenControl = New Engine.XCheckBox(Me.xNormallyOpen)
        Me.xCommonPort = New Engine.IntegerField(Me.InterfaceFields, "xCommonPort")
        Me.xCommonPortControl = New Engine.XTextBox(Me.xCommonPort)
        Me.xControlPort = New Engine.IntegerField(Me.InterfaceFields, "xControlPort")
        Me.xControlPortControl = New Engine.XTextBox(Me.xControlPort)
        Me.xTitle = New Engine.TextField(Me.InterfaceFields, "xTitle")
        Me.xTitleControl = New Engine.XTextBox(Me.xTitle)
        Me.xSymbolName = New Engine.TextField(Me.InterfaceFields, "xSymbolName")
        Me.xSymbolNameControl = New Engine.XTextBox(Me.xSymbolName)
        Me.xIsControlComponent = New Engine.BooleanField(Me.InterfaceFields, "xIsControlComponent")
        Me.xIOFitting = New Engine.IntegerField(Me.InterfaceFields, "xIOFitting")
        Me.xTopPort = New Engine.IntegerField(Me.InterfaceFields, "xTopPort")
        Me.xAdapterID = New Engine.TextField(Me.InterfaceFields, "xAdapterID")
        Me.xSWName = New Engine.TextField(Me.InterfaceFields, "xSWName")
        Me.xACADName = New Engine.TextField(Me.InterfaceFields, "xACADName")
        Me.xPathName = New Engine.TextField(Me.InterfaceFields, "xPathName")
        Me.xWeight = New Engine.DoubleField(Me.InterfaceFields, "xWeight")
        Me.xVolume = New Engine.DoubleField(Me.InterfaceFields, "xVolume")
        Me.xCv = New Engine.DoubleField(Me.InterfaceFields, "xCv")
        Me.OptionsGroup = New Engine.ConfiguratorGroup(Me.xPageOptions, "OptionsGroup")
        Me.FlowDirection = New Engine.TextField(Me.OptionsGroup, "FlowDirection")
        ' FlowDirection and HandleType use card boxes whose items carry image names, while
        ' SealMaterial uses a plain combo box whose items are given an empty image name.
        Me.FlowDirectionControl = New Engine.XCardBox(Me.FlowDirection)
        Me.HandleType = New Engine.TextField(Me.OptionsGroup, "HandleType")
        Me.HandleTypeControl = New Engine.XCardBox(Me.HandleType)
        Me.SealMaterial = New Engine.TextField(Me.OptionsGroup, "SealMaterial")
        Me.SealMaterialControl = New Engine.XComboBox(Me.SealMaterial)
        Me.xPN = New Engine.TextField(Me.OptionsGroup, "xPN")
        Me.xPNControl = New Engine.XTextBox(Me.xPN)
        Me.xDescription = New Engine.TextField(Me.OptionsGroup, "xDescription")
        Me.xDescriptionControl = New Engine.XMultilineTextBox(Me.xDescription)
        Me.xSupplier = New Engine.TextField(Me.OptionsGroup, "xSupplier")
        Me.xSupplierControl = New Engine.XTextBox(Me.xSupplier)
        Me.IsCustom = New Engine.BooleanField(Me.OptionsGroup, "IsCustom")
        Me.IsCustomControl = New Engine.XCheckBox(Me.IsCustom)

#End Region

        'Imports, code and referenced assemblies
        Dim ImportItem As New Engine.StringClass("CalsaNexInterfaces")
        ' Registers on the project the same namespace this file imports at its top.
        Me.[Imports].Add(ImportItem)
        ' The encoded code strings are assigned as opaque values; nothing in this class reads them
        ' back, and the handlers this class attaches are the Visual Basic methods further down.
        Me.EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
        Dim AssemblyPath As New Engine.StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
        ' Adds the interface assembly to the project's referenced assemblies, next to the import
        ' added above.
        Me.ReferencedAssemblyPaths.Add(AssemblyPath)
        ' Another opaque value, set on the project-level child-change slot; it is a string
        ' literal, so editing Me_OnChildValueChanged does not change it, and the two must be kept
        ' in step by hand.
        Me.EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KJ0Zsb3cgRGlyZWN0aW9uDQppZiBVdGlscy5Jc0lzbyh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkNCglTZWxlY3QgQ2FzZSBGbG93RGlyZWN0aW9uLlZhbHVlQXNUZXh0DQoJCUNhc2UgIlVwc3RyZWFtIg0KCQkJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkFycm93VXANCgkJCXhUb3BQb3J0LlZhbHVlID0gVG9wUG9ydFR5cGUuU2lkZQ0KCQlDYXNlICJEb3duc3RyZWFtIg0KCQkJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkFycm93RG93bg0KCQkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5DZW50ZXINCglFbmQgU2VsZWN0DQoJRmxvd0RpcmVjdGlvbi5WaXNpYmxlID0gdHJ1ZQ0KZWxzZQ0KCXhNUENGbG93RGlyZWN0aW9uLlZhbHVlID0gTVBDRmxvd0RpcmVjdGlvbi5FbXB0eQ0KCUZsb3dEaXJlY3Rpb24uVmlzaWJsZSA9IGZhbHNlDQplbmQgaWYNCg0KDQoNCg0KJ1NldCBDdXN0b20gVmlzaWJpbGl0eQ0KSGFuZGxlVHlwZS5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQpTZWFsTWF0ZXJpYWwuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KeFBOLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeERlc2NyaXB0aW9uLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeFN1cHBsaWVyLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KDQpJZiBJc0N1c3RvbS5WYWx1ZSA9IEZhbHNlIFRoZW4gDQoNCgkNCgl4RGVzY3JpcHRpb24uVmFsdWUgPSAiTUVURVJJTkcgVkFMVkUiDQoJeFN1cHBsaWVyLlZhbHVlID0gIlNXQUdFTE9LIg0KCQ0KCUlmIFV0aWxzLklzUHVyZ2UoeEZ1bmN0aW9uYWxpdHkuVmFsdWUpIFRoZW4NCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIDMgUE9SVCINCgkJU2VsZWN0IENhc2UgSGFuZGxlVHlwZS5WYWx1ZUFzVHlwZQ0KCQkJQ2FzZSAiS251cmxlZCINCgkJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLU0tMyINCgkJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgS05VUkxFRCBIQU5ETEUiDQoJCQlDYXNlICJWZXJuaWVyIg0KCQkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtTS0zLU1IIg0KCQkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBWRVJOSUVSIEhBTkRMRSINCgkJCUNhc2UgIlNsb3R0ZWQiDQoJCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1NLTMtU0wiDQoJCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIFNMT1RURUQgSEFORExFIg0KCQlFbmQgU2VsZWN0DQoJRWxzZQ0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMiBQT1JUIg0KCQlTZWxlY3QgQ2FzZSBIYW5kbGVUeXBlLlZhbHVlQXNUeXBlDQoJCQlDYXNlICJLbnVybGVkIg0KCQkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtTS0yIg0KCQkJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBLTlVSTEVEIEhBTkRMRSINCgkJCUNhc2UgIlZlcm5pZXIiDQoJCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1NLTItTUgiDQoJCQkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIFZFUk5JRVIgSEFORExFIg0KCQkJQ2FzZSAiU2xvdHRlZCINCgkJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLU0tMi1TTCINCgkJCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgU0xPVFRFRCBIQU5ETEUiDQoJCUVuZCBTZWxlY3QNCglFbmQgSWYNCgkNCglJZiBTZWFsTWF0ZXJpYWwuVmFsdWUgPSAiS2FscmV6IiBUaGVuIA0KCQl4UE4uVmFsdWUgKz0gIi1LWiINCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEtBTFJFWiINCglFbmQgSWYNCg0KRW5kIElmDQoNCg0KDQoNCg0KJ3NldCBwYXRoIG5hbWUNCnhQYXRoTmFtZS5WYWx1ZSA9ICJNZXRlcmluZ1ZhbHZlIiArIEhhbmRsZVR5cGUuVmFsdWVBc1RleHQgKyAiUGFydFBhdGgiDQp4U1dOYW1lLlZhbHVlID0gIk1ldGVyaW5nVmFsdmUiICsgSGFuZGxlVHlwZS5WYWx1ZUFzVGV4dCArICIuc2xkYXNtIg0K"
        ' Assigned once and not read here; Me_OnCodify, the method attached to OnCodify, has an
        ' empty body.
        Me.EncodedOnCodifyCode = "DQoNCg=="

#Region "Project Level Settings"

        '//NOTE: All of the project level fields (Conofiguration Code, Author, Etc)
        '// are already on the Properties Page.
        Me.PropertiesPage.NextPageName = "xPageOptions"
        ' The properties page leads to xPageOptions by name, and xPageOptions in turn names
        ' FinishPage; these strings must match the Name values of the pages or the chain breaks.
        Me.PropertiesPage.IconFilename = "PROPERTY_32x32.png"
        ' Project-level text fields all start blank; CreateConfigurationFolder starts True.
        Me.ConfigurationCode.Value = ""
        Me.Author.Value = ""
        Me.Description.Value = ""
        Me.CustomerSelection.Value = "Custom..."
        Me.Customer.Value = ""
        Me.CustomerID.Value = ""
        Me.CustomerAddress.Value = ""
        Me.CustomerPhoneNumber.Value = ""
        Me.Note.Value = ""
        Me.FinishPage.IconFilename = "GREEN_CHECK_32.png"
        Me.PathToResults.Value = ""
        Me.CreateConfigurationFolder.Value = True

#End Region

#Region "Page(s) Allocation and Set Up"
        ' Initialize page options page
        With Me.xPageOptions
            ' Captions and descriptions are added as language-tagged entries, here only for "eng".
            .LocalizedCaptions.Add(New Engine.LanguageTag("Metering Valve Options", "eng"))
            .LocalizedDescriptions.Add(New Engine.LanguageTag("A variable control valve that allows manual control over flow rate", "eng"))
            .UseCustomCaption = True
            .Name = "xPageOptions"
            .EncodedOnLoadPageCode = "DQo="

            .NextPageName = "FinishPage"
            .Index = 2
        End With


#Region "Interface Fields"
        '// All of these fields control the interaction between the
        '// MPC and them o;d or under the covers 1/4 turn interface

        With Me.InterfaceFields
            ' The whole group is hidden, so the user never edits these values on this page; they
            ' come from the defaults here and from Me_OnChildValueChanged.
            .Visible = False

            'xFunctionality
            With Me.xFunctionality
                .Name = "xFunctionality"
                ' Me_OnChildValueChanged branches on this value three times: against Schem
                ' members, through Utils.IsIso and through Utils.IsPurge; the range is 0 to 100
                ' and it starts at 0.
                .Min = 0
                .Max = 100
                .Value = 0
            End With

            'xAllowFunctionality
            With Me.xAllowFunctionality
                .Name = "xAllowFunctionality"
                ' Starts False and is rewritten on every pass of Me_OnChildValueChanged, so this
                ' default only holds until the first recompute.
                .Value = False
            End With


            'xActuator
            With Me.xActuator
                .Name = "xActuator"
                .Min = 0
                ' xActuator, xCommonPort, xControlPort and xIOFitting get ranges and zero defaults
                ' here, and no code in this class writes them again.
                .Max = 4
                .Value = 0
            End With

            'xMPCFlowDirection
            With Me.xMPCFlowDirection
                .Name = "xMPCFlowDirection"
                .Min = 0
                ' Range 0 to 2; Me_OnChildValueChanged assigns MPCFlowDirection members here, so
                ' keep the range wide enough for every member it assigns.
                .Max = 2
                .Value = 0
            End With

            'xNormallyOpen
            With Me.xNormallyOpen
                .Name = "xNormallyOpen"
                .Value = False
            End With

            'xCommonPort
            With Me.xCommonPort
                .Name = "xCommonPort"
                .Min = 0
                .Max = 2
                .Value = 0
            End With

            'xControlPort
            With Me.xControlPort
                .Name = "xControlPort"
                .Min = 0
                .Max = 2
                .Value = 0
            End With

            'xTitle
            With Me.xTitle
                .Name = "xTitle"
                ' xTitle, xSymbolName and xACADName hold fixed text that nothing in this class
                ' changes, unlike xSWName and xPathName, which start blank and are rebuilt from
                ' HandleType on each recompute.
                .Value = "Metering Valve"
            End With

            'xSymbolName
            With Me.xSymbolName
                .Name = "xSymbolName"
                .Value = "MeteringValve"
            End With

            'xIsControlComponent
            With Me.xIsControlComponent
                .Name = "xIsControlComponent"
                .Value = False
            End With

            'xIOfitting
            With Me.xIOFitting
                .Name = "xIOFitting"
                .Min = 0
                .Max = 4
                .Value = 0
            End With

            'xTopPort
            With Me.xTopPort
                .Name = "xTopPort"
                .Min = 0
                ' Set only in the iso branch of the flow direction step; outside that branch it
                ' keeps whatever value it last had.
                .Max = 2
                .Value = 0
            End With

            'xAdapterID
            With Me.xAdapterID
                .Name = "xAdapterID"
                .Value = ""
            End With

            'xSWName
            With Me.xSWName
                .Name = "xSWName"
                .Value = ""
            End With

            'xACADName
            With Me.xACADName
                .Name = "xACADName"
                .Value = "MeteringValve"
            End With

            'xPathName
            With Me.xPathName
                .Name = "xPathName"
                .Value = ""
            End With

            'xWeight
            With Me.xWeight
                .Name = "xWeight"
                ' The three doubles are fixed constants for this valve, and no handler changes
                ' them whatever handle or seal is picked; xVolume alone gets a Precision, 3, which
                ' matches the three decimals of 0.021.
                .Value = 0.38
            End With

            'xVolume
            With Me.xVolume
                .Name = "xVolume"
                .Precision = 3
                .Value = 0.021
            End With

            'xCv
            With Me.xCv
                .Name = "xCv"
                .Value = 0.03
            End With

            'InterfaceFields Group
            With Me.InterfaceFields
                .Name = "InterfaceFields"
            End With
        End With
#End Region

#Region "Options Group"

        With Me.OptionsGroup
            .LocalizedCaptions.Add(New Engine.LanguageTag("Options", "eng"))

            'FlowDirection
            With Me.FlowDirection
                ' Each item is built with the field as its first argument, and the local is never
                ' used again; the item text is what FlowDirection.ValueAsText is compared against,
                ' so "Upstream" and "Downstream" must match the Case labels in
                ' Me_OnChildValueChanged exactly.
                Dim UpstreamItem As New Engine.XComboBoxItem(Me.FlowDirection, "Upstream", "arrow_up_blue.png")
                Dim DownstreamItem As New Engine.XComboBoxItem(Me.FlowDirection, "Downstream", "arrow_down_blue.png")

                .Name = "FlowDirection"
                .LocalizedCaptions.Add(New Engine.LanguageTag("Flow Direction", "eng"))
                ' With LimitToList set, the value is expected to be one of the items above; a
                ' value that matches no Case leaves xMPCFlowDirection and xTopPort unchanged.
                .LimitToList = True
                .ValueListImageHeight = 24
                .UseCustomCaption = True
                ' Default Downstream; on a functionality that Utils.IsIso accepts, this yields
                ' MPCFlowDirection.ArrowDOWN and TopPortType.Center.
                .Value = "Downstream"
            End With

            'HandleType
            With Me.HandleType
                '//Handle Type ComboBox
                Dim KnurledItem As New Engine.XComboBoxItem(Me.HandleType, "Knurled", "MeteringValveKnurled.png")
                ' Item text is used twice: the part number Cases match it, and it is spliced into
                ' the file names, so renaming "Vernier" would change both the lookup and the name
                ' MeteringValveVernier.sldasm.
                Dim VernierItem As New Engine.XComboBoxItem(Me.HandleType, "Vernier", "MeteringValveVernier.png")
                Dim SlottedItem As New Engine.XComboBoxItem(Me.HandleType, "Slotted", "MeteringValveSlotted.png")

                .Name = "HandleType"
                .LocalizedDescriptions.Add(New Engine.LanguageTag("The style of handle to use for the metering valve", "eng"))
                .LocalizedCaptions.Add(New Engine.LanguageTag("Handle Type", "eng"))
                .LimitToList = True
                .ValueListImageHeight = 50
                .UseCustomCaption = True
                ' With the default Slotted, the default FKM seal and a non-purge functionality,
                ' the recompute gives part number SS-MPC-M-2-SL and description METERING VALVE, 2
                ' PORT, SLOTTED HANDLE.
                .Value = "Slotted"
            End With

            'SealMaterial
            With Me.SealMaterial
                '//Seal Material ComboBox
                Dim FkmItem As New Engine.XComboBoxItem(Me.SealMaterial, "FKM", "")
                ' Only the second item changes the outputs: picking it appends -KZ to the part
                ' number and a seal word to the description, while FKM adds nothing.
                Dim KalrezItem As New Engine.XComboBoxItem(Me.SealMaterial, "Kalrez", "")

                .Name = "SealMaterial"
                .LocalizedDescriptions.Add(New Engine.LanguageTag("Select a seal material.  Default is FKM.", "eng"))
                .LimitToList = True
                .Value = "FKM"
            End With

            'xPN
            With Me.xPN
                ' Disabled at start because IsCustom starts False; Me_OnChildValueChanged enables
                ' xPN, xDescription and xSupplier exactly when IsCustom is True.
                .Enabled = False
                .Name = "xPN"
                .LocalizedCaptions.Add(New Engine.LanguageTag("PN", "eng"))
                .UseCustomCaption = True
                .Value = ""
            End With

            'xDescription
            With Me.xDescription
                .Enabled = False
                .Name = "xDescription"
                .LocalizedCaptions.Add(New Engine.LanguageTag("Description", "eng"))
                .UseCustomCaption = True
                .Value = ""
            End With

            'xSupplier
            With Me.xSupplier
                .Enabled = False
                .Name = "xSupplier"
                .LocalizedDescriptions.Add(New Engine.LanguageTag("The supplier of the component", "eng"))
                .LocalizedCaptions.Add(New Engine.LanguageTag("Supplier", "eng"))
                .UseCustomCaption = True
                ' The starting text is the same supplier text the non-custom branch writes, so the
                ' field already shows it before the first recompute.
                .Value = "BELVOTRA"
            End With

            'IsCustom
            With Me.IsCustom
                .Name = "IsCustom"
                .LocalizedDescriptions.Add(New Engine.LanguageTag("Select to enter a custom 3rd party Metering Valve", "eng"))
                .LocalizedCaptions.Add(New Engine.LanguageTag("Custom", "eng"))
                ' Assigned as an opaque value; the behaviour this class attaches to the checkbox
                ' is IsCustom_ValueChanged, wired below.
                .EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
                .UseCustomCaption = True
                .Value = False
            End With

            .UseCustomCaption = True
            .Name = "OptionsGroup"
        End With

#End Region

#End Region

        ' Handlers are attached only after every field exists and has its default, so none of them
        ' can run through these events against a field that is still Nothing.
        AddHandler Me.IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
        AddHandler Me.xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
        AddHandler Me.OnCodify, AddressOf Me_OnCodify
        AddHandler Me.OnChildValueChanged, AddressOf Me_OnChildValueChanged
        ' Cleared last, after all defaults and handlers are in place.
        Me.Initializing = False

    End Sub
#End Region

#Region "Properties Page API Methods"

    ''' <summary>
    ''' Both parameters are ignored; the method reads IsCustom.Value directly. Turning custom on
    ''' blanks part number, description and supplier so the user starts from empty fields, and the
    ''' recompute leaves them alone while IsCustom stays True. Turning it off clears nothing here;
    ''' the non-custom branch of Me_OnChildValueChanged overwrites all three when it next runs.
    ''' </summary>
    Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)

        If Me.IsCustom.Value = True Then

            Me.xPN.Value = ""
            Me.xDescription.Value = ""
            Me.xSupplier.Value = ""

        End If

    End Sub

#End Region

#Region "Page API Methods"

    ''' <summary>
    ''' Attached to xPageOptions.OnLoadPage, but the body is empty, so loading the page changes no
    ''' values.
    ''' </summary>
    Public Sub xPageOptions_OnLoadPage()

    End Sub

#End Region

#Region "OnCodify Routine"

    ''' <summary>
    ''' Attached to OnCodify; the body is empty.
    ''' </summary>
    Public Sub Me_OnCodify()
    End Sub

#End Region

#Region "OnChildValueChanged API Method"

    ''' <summary>
    ''' Recomputes every derived value from current field values. Sender, changedField, oldValue and
    ''' newValue are never read, so the result is the same whichever field changed, and running it
    ''' twice in a row gives the same outputs.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(ByVal sender As Engine.ConfiguratorProject, ByVal changedField As Engine.IGenericField, ByVal oldValue As Object, ByVal newValue As Object)

        ' The Bow, Iso, Purge, TBot and TTop families set xAllowFunctionality True. Every other
        ' listed member, and any unlisted value through Case Else, sets it False, so a new Schem
        ' member counts as not allowed unless it is added to a True case.
        Select Case Me.xFunctionality.ValueAsType
            Case Schem.BowBotLeft, Schem.BowBotRight, Schem.BowBotThru, Schem.BowTopLeft, Schem.BowTopRight, Schem.BowTopThru
                Me.xAllowFunctionality.Value = True
            Case Schem.DownLeft, Schem.DownRight, Schem.DownThru
                Me.xAllowFunctionality.Value = False
            Case Schem.Empty
                Me.xAllowFunctionality.Value = False
            Case Schem.EndDown
                Me.xAllowFunctionality.Value = False
            Case Schem.EndUp
                Me.xAllowFunctionality.Value = False
            Case Schem.EndThru
                Me.xAllowFunctionality.Value = False
            Case Schem.EndLeft
                Me.xAllowFunctionality.Value = False
            Case Schem.EndRight
                Me.xAllowFunctionality.Value = False
            Case Schem.IODown
                Me.xAllowFunctionality.Value = False
            Case Schem.IOLeft
                Me.xAllowFunctionality.Value = False
            Case Schem.IORight
                Me.xAllowFunctionality.Value = False
            Case Schem.IOUp
                Me.xAllowFunctionality.Value = False
            Case Schem.Iso
                Me.xAllowFunctionality.Value = True
            Case Schem.IsoThru
                Me.xAllowFunctionality.Value = True
            Case Schem.ManSpool
                Me.xAllowFunctionality.Value = False
            Case Schem.PurgeLeft
                Me.xAllowFunctionality.Value = True
            Case Schem.PurgeRight
                Me.xAllowFunctionality.Value = True
            Case Schem.PurgeThru
                Me.xAllowFunctionality.Value = True
            Case Schem.Spool
                Me.xAllowFunctionality.Value = False
            Case Schem.TBotLeft
                Me.xAllowFunctionality.Value = True
            Case Schem.TBotRight
                Me.xAllowFunctionality.Value = True
            Case Schem.TBotThru
                Me.xAllowFunctionality.Value = True
            Case Schem.ThreeWayLeft
                Me.xAllowFunctionality.Value = False
            Case Schem.ThreeWayRight
                Me.xAllowFunctionality.Value = False
            Case Schem.ThreeWayThru
                Me.xAllowFunctionality.Value = False
            Case Schem.ThruLeft
                Me.xAllowFunctionality.Value = False
            Case Schem.ThruRight
                Me.xAllowFunctionality.Value = False
            Case Schem.ThruThru
                Me.xAllowFunctionality.Value = False
            Case Schem.TTopLeft
                Me.xAllowFunctionality.Value = True
            Case Schem.TTopRight
                Me.xAllowFunctionality.Value = True
            Case Schem.TTopThru
                Me.xAllowFunctionality.Value = True
            Case Schem.UpLeft
                Me.xAllowFunctionality.Value = False
            Case Schem.UpRight
                Me.xAllowFunctionality.Value = False
            Case Schem.UpThru
                Me.xAllowFunctionality.Value = False
            Case Else
                Me.xAllowFunctionality.Value = False
        End Select


        'Flow Direction
        If Utils.IsIso(Me.xFunctionality.Value) Then
            ' Reached only when Utils.IsIso accepts xFunctionality.Value. Upstream maps to ArrowUP
            ' with a Side top port, and Downstream to ArrowDOWN with a Center top port. The else
            ' branch sets xMPCFlowDirection to Empty and hides FlowDirection, but leaves xTopPort
            ' as it was.
            Select Case Me.FlowDirection.ValueAsText
                Case "Upstream"
                    Me.xMPCFlowDirection.Value = MPCFlowDirection.ArrowUP
                    Me.xTopPort.Value = TopPortType.Side
                Case "Downstream"
                    Me.xMPCFlowDirection.Value = MPCFlowDirection.ArrowDOWN
                    Me.xTopPort.Value = TopPortType.Center
            End Select

            Me.FlowDirection.Visible = True
        Else
            Me.xMPCFlowDirection.Value = MPCFlowDirection.Empty
            Me.FlowDirection.Visible = False
        End If


        'set custom visibility
        Me.HandleType.Visible = Not Me.IsCustom.Value
        ' HandleType and SealMaterial hide, and xPN, xDescription and xSupplier unlock, exactly
        ' when IsCustom is True; with it False, the user picks options and the three text fields
        ' act as read-only outputs.
        Me.SealMaterial.Visible = Not Me.IsCustom.Value
        Me.xPN.Enabled = Me.IsCustom.Value
        Me.xDescription.Enabled = Me.IsCustom.Value
        Me.xSupplier.Enabled = Me.IsCustom.Value

        ' In custom mode this whole block is skipped, so a part number, description and supplier
        ' typed by the user survive every recompute.
        If Me.IsCustom.Value = False Then

            ' The description is reset to its base text before anything is appended, so repeated
            ' recomputes do not stack suffixes; every append below depends on this reset coming
            ' first.
            Me.xDescription.Value = "METERING VALVE"
            Me.xSupplier.Value = "BELVOTRA"

            ' A functionality that Utils.IsPurge accepts selects the 3 port family, and anything
            ' else the 2 port family; the port count goes into both the part number stem and the
            ' description.
            If Utils.IsPurge(Me.xFunctionality.Value) Then

                Me.xDescription.Value += ", 3 PORT"

                ' The Cases compare HandleType.ValueAsType with the item texts. A value matching
                ' none leaves xPN at its previous value, and the description gets no handle text.
                ' For example, purge with Vernier gives SS-MPC-M-3-MH and METERING VALVE, 3 PORT,
                ' VERNIER HANDLE.
                Select Case Me.HandleType.ValueAsType
                    Case "Knurled"
                        Me.xPN.Value = "SS-MPC-M-3"
                        Me.xDescription.Value += ", KNURLED HANDLE"
                    Case "Vernier"
                        Me.xPN.Value = "SS-MPC-M-3-MH"
                        Me.xDescription.Value += ", VERNIER HANDLE"
                    Case "Slotted"
                        Me.xPN.Value = "SS-MPC-M-3-SL"
                        Me.xDescription.Value += ", SLOTTED HANDLE"
                End Select

            Else

                Me.xDescription.Value += ", 2 PORT"

                ' The same three handle cases with a -2 stem: Knurled gives SS-MPC-M-2, Vernier
                ' adds -MH and Slotted adds -SL.
                Select Case Me.HandleType.ValueAsType
                    Case "Knurled"
                        Me.xPN.Value = "SS-MPC-M-2"
                        Me.xDescription.Value += ", KNURLED HANDLE"
                    Case "Vernier"
                        Me.xPN.Value = "SS-MPC-M-2-MH"
                        Me.xDescription.Value += ", VERNIER HANDLE"
                    Case "Slotted"
                        Me.xPN.Value = "SS-MPC-M-2-SL"
                        Me.xDescription.Value += ", SLOTTED HANDLE"
                End Select


            End If

            ' Runs after the handle case, so the seal suffix lands at the end: SS-MPC-M-3-MH
            ' becomes SS-MPC-M-3-MH-KZ. It appends to whatever xPN holds, which is freshly set
            ' only if a handle Case matched above.
            If Me.SealMaterial.Value = "Kalrez" Then
                Me.xPN.Value += "-KZ"
                Me.xDescription.Value += ", KALREZ"
            End If
        End If


        'set path name
        Me.xPathName.Value = "MeteringValve" + Me.HandleType.ValueAsText + "PartPath"

        ' Both names are set outside the IsCustom test, so they follow HandleType even in custom
        ' mode, when HandleType is hidden and keeps its last pick; with Vernier they are
        ' MeteringValveVernierPartPath and MeteringValveVernier.sldasm.
        Me.xSWName.Value = "MeteringValve" + Me.HandleType.ValueAsText + ".sldasm"

    End Sub
#End Region

#Region "UpdateReferencedFields Routine"
    '//NOTE:  The base class of this form already includes UpdateReferencedFields event handler
    '//This handler should update values and/or properties of referenced fields so that they are properly populated
    '//on the PropertiesPage.

    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

    End Sub
#End Region


#Region "Page Fields"

    '//Options Page
    Public WithEvents xPageOptions As Engine.ConfiguratorPage
    Public WithEvents xPageOptionsControl As Engine.XPage

    '//Interface Fields
    Public WithEvents InterfaceFields As Engine.ConfiguratorGroup
    ''' <summary>
    ''' Read by Me_OnChildValueChanged in all three functionality tests; no code in this class
    ''' writes it after the constructor.
    ''' </summary>
    Public WithEvents xFunctionality As Engine.IntegerField
    Public WithEvents xFunctionalityControl As Engine.XTextBox
    ''' <summary>
    ''' An output only: rewritten on every recompute from xFunctionality.
    ''' </summary>
    Public WithEvents xAllowFunctionality As Engine.BooleanField
    Public WithEvents xActuator As Engine.IntegerField
    Public WithEvents xActuatorControl As Engine.XTextBox
    ''' <summary>
    ''' Set to an MPCFlowDirection member in both branches of the flow direction step.
    ''' </summary>
    Public WithEvents xMPCFlowDirection As Engine.IntegerField
    Public WithEvents xMPCFlowDirectionControl As Engine.XTextBox
    Public WithEvents xNormallyOpen As Engine.BooleanField
    Public WithEvents xNormallyOpenControl As Engine.XCheckBox
    Public WithEvents xCommonPort As Engine.IntegerField
    Public WithEvents xCommonPortControl As Engine.XTextBox
    Public WithEvents xControlPort As Engine.IntegerField
    Public WithEvents xControlPortControl As Engine.XTextBox
    Public WithEvents xTitle As Engine.TextField
    Public WithEvents xTitleControl As Engine.XTextBox
    Public WithEvents xSymbolName As Engine.TextField
    Public WithEvents xSymbolNameControl As Engine.XTextBox
    Public WithEvents xIsControlComponent As Engine.BooleanField
    Public WithEvents xIOFitting As Engine.IntegerField
    ''' <summary>
    ''' Written only in the iso branch of the flow direction step.
    ''' </summary>
    Public WithEvents xTopPort As Engine.IntegerField
    Public WithEvents xAdapterID As Engine.TextField
    ''' <summary>
    ''' Rebuilt from the HandleType text on every recompute, as is xPathName.
    ''' </summary>
    Public WithEvents xSWName As Engine.TextField
    Public WithEvents xACADName As Engine.TextField
    Public WithEvents xPathName As Engine.TextField
    Public WithEvents xWeight As Engine.DoubleField
    Public WithEvents xVolume As Engine.DoubleField
    Public WithEvents xCv As Engine.DoubleField

    '//Options Group
    Public WithEvents OptionsGroup As Engine.ConfiguratorGroup

    '//Flow Direction ComboBox
    Public WithEvents FlowDirection As Engine.TextField
    Public WithEvents FlowDirectionControl As Engine.XCardBox

    '//Handle Type ComboBox
    Public WithEvents HandleType As Engine.TextField
    ''' <summary>
    ''' HandleType drives the part number, the description and both file names, so its item texts
    ''' act as keys.
    ''' </summary>
    Public WithEvents HandleTypeControl As Engine.XCardBox

    '//Seal Material
    Public WithEvents SealMaterial As Engine.TextField
    Public WithEvents SealMaterialControl As Engine.XComboBox

    '//xPN
    Public WithEvents xPN As Engine.TextField
    ''' <summary>
    ''' Editable only in custom mode; otherwise it is overwritten on each recompute.
    ''' </summary>
    Public WithEvents xPNControl As Engine.XTextBox

    '//xDescription
    Public WithEvents xDescription As Engine.TextField
    Public WithEvents xDescriptionControl As Engine.XMultilineTextBox

    '//xSupplier
    Public WithEvents xSupplier As Engine.TextField
    Public WithEvents xSupplierControl As Engine.XTextBox

    '//IsCustom
    Public WithEvents IsCustom As Engine.BooleanField
    ''' <summary>
    ''' IsCustom is read at the start of the visibility step and gates the whole part number and
    ''' description block.
    ''' </summary>
    Public WithEvents IsCustomControl As Engine.XCheckBox

#End Region


End Class
