Imports Engine
Imports CalsaNexInterfaces

''' <summary>
''' Builds the configurator project for a check valve. The constructor creates a hidden group of
''' interface fields that carry the valve's layout position, drawing names and physical data, and a
''' visible options group with flow direction, seal material, part number, description, supplier and
''' a custom flag, each paired with its UI control. Defaults, captions and list items are then
''' assigned, handlers are attached, and Initializing is cleared last. Me_OnChildValueChanged
''' recomputes everything from xFunctionality, FlowDirection, SealMaterial and IsCustom: whether the
''' position is allowed, which flow directions are selectable, the arrow and top-port values, and
''' the standard part number and description. IsCustom_ValueChanged clears or refills the
''' supplier-related fields when the custom flag flips.
''' </summary>
Public Class CheckValveClass
Inherits ConfiguratorProject

    ''' <summary>
    ''' Creates the whole field tree in a fixed order: the page first, then each group with the page
    ''' as parent, then each field with its group as parent, then the control that wraps that field.
    ''' A field needs its parent before it can be constructed, so moving a line above its parent's
    ''' creation leaves that parent as Nothing.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)

        ' The base project must be set up before any page or group is created with Me as its
        ' parent.
        MyBase.New(parentConfigurator, path, owningApp, name)

        ' xPageOptions is the only custom page, and it holds both groups; its control is an XPage
        ' bound to it.
        xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
        xPageOptionsControl = New XPage(xPageOptions)
        ' InterfaceFields holds values that other components exchange with this one; it is hidden
        ' further down, so its text boxes never show.
        InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")
        ' xFunctionality holds the valve's position in the layout as an integer that
        ' Me_OnChildValueChanged compares against the Schem members; every rule in that method
        ' starts from it.
        xFunctionality = New IntegerField(InterfaceFields, "xFunctionality")
        xFunctionalityControl = New XTextBox(xFunctionality)
        ' xAllowFunctionality has no control, so it is an output only, written by the Select Case
        ' in Me_OnChildValueChanged.
        xAllowFunctionality = New BooleanField(InterfaceFields, "xAllowFunctionality")
        xActuator = New IntegerField(InterfaceFields, "xActuator")
        xActuatorControl = New XTextBox(xActuator)
        ' xMPCFlowDirection receives the MPCFlowDirection arrow that matches the FlowDirection
        ' text.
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
        ' xIsControlComponent, xIOFitting, xTopPort, xAdapterID, xSWName, xACADName and xPathName
        ' get no control, so only code changes them; of these, only xTopPort is written again
        ' after construction.
        xIOFitting = New IntegerField(InterfaceFields, "xIOFitting")
        xTopPort = New IntegerField(InterfaceFields, "xTopPort")
        xAdapterID = New TextField(InterfaceFields, "xAdapterID")
        xSWName = New TextField(InterfaceFields, "xSWName")
        xACADName = New TextField(InterfaceFields, "xACADName")
        xPathName = New TextField(InterfaceFields, "xPathName")
        xWeight = New DoubleField(InterfaceFields, "xWeight")
        xVolume = New DoubleField(InterfaceFields, "xVolume")
        xVolumeControl = New XTextBox(xVolume)
        xCv = New DoubleField(InterfaceFields, "xCv")
        ' OptionsGroup holds the fields the user actually sees; Me_OnChildValueChanged hides the
        ' whole group for positions that Utils.Is3Port accepts.
        OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
        FlowDirection = New TextField(OptionsGroup, "FlowDirection")
        ' FlowDirection uses a card box so each of its two items can show the arrow image given
        ' further down.
        FlowDirectionControl = New XCardBox(FlowDirection)
        SealMaterial = New TextField(OptionsGroup, "SealMaterial")
        SealMaterialControl = New XComboBox(SealMaterial)
        ' xPN, xDescription and xSupplier start disabled and become editable only while IsCustom
        ' is True.
        xPN = New TextField(OptionsGroup, "xPN")
        xPNControl = New XTextBox(xPN)
        xDescription = New TextField(OptionsGroup, "xDescription")
        xDescriptionControl = New XMultilineTextBox(xDescription)
        xSupplier = New TextField(OptionsGroup, "xSupplier")
        xSupplierControl = New XTextBox(xSupplier)
        ' IsCustom switches between the standard part, whose fields are computed, and a
        ' third-party part typed in by the user.
        IsCustom = New BooleanField(OptionsGroup, "IsCustom")
        IsCustomControl = New XCheckBox(IsCustom)

        'by default, add the CalsaNexInterfaces imports statement
        [Imports].Add(New StringClass("CalsaNexInterfaces"))

        'Set Code---
        EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="

        'make sure the CalsaNexInterfaces assembly is referenced
        ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))

        'OnChildValueChanged CODE------
        EncodedOnChildValueChangedCode = "J0RldGVybWluZSBpZiBGdW5jdGlvbmFsaXR5IGlzIFZhbGlkIGZvciB0aGlzIGNvbXBvbmVudA0KU2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5Cb3dCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCQkNCglDYXNlIFNjaGVtLkJvd0JvdFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJCQ0KCUNhc2UgU2NoZW0uQm93VG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5Cb3dUb3BUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJCQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uRG93blJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkRvd25UaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkVuZERvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uRW5kVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5FbmRMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLklPRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkNCglDYXNlIFNjaGVtLklPTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkNCglDYXNlIFNjaGVtLklPUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJDQoJQ2FzZSBTY2hlbS5JT1VwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCQkNCglDYXNlIFNjaGVtLklzb1RocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5NYW5TcG9vbA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJCQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJCQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uVEJvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5UQm90UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCQkNCglDYXNlIFNjaGVtLlRocmVlV2F5TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5UaHJlZVdheVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5UaHJ1TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5UaHJ1UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uVFRvcExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5UVG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCgkJDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCQkNCglDYXNlIFNjaGVtLlVwTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5VcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KJ2JlY2F1c2UgQ1YgaXMgZGlyZWN0aW9uYWwsIHdlIG11c3QgbWFrZSBzdXJlIHRoZSBkaXJlY3Rpb24gd29ya3Mgd2l0aCB0aGUgZnVuY3Rpb25hbGl0eQ0KaWYgVXRpbHMuSXNUQm90KHhGdW5jdGlvbmFsaXR5LlZhbHVlKSBvciBVdGlscy5Jc0Jvd0JvdCh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgT3IgVXRpbHMuSXNQdXJnZSh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgVGhlbg0KCUZsb3dEaXJlY3Rpb24uVmFsdWUgPSAiVXBzdHJlYW0iDQoJDQoJRmxvd0RpcmVjdGlvbi5HZXRWYWx1ZUxpc3RJdGVtKCJEb3duc3RyZWFtIikuSXNFbmFibGVkID0gRmFsc2UNCglGbG93RGlyZWN0aW9uLkdldFZhbHVlTGlzdEl0ZW0oIlVwc3RyZWFtIikuSXNFbmFibGVkID0gVHJ1ZQ0KRWxzZUlmIFV0aWxzLklzVFRvcCh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgb3IgVXRpbHMuSXNCb3dUb3AoeEZ1bmN0aW9uYWxpdHkuVmFsdWUpIFRoZW4NCglGbG93RGlyZWN0aW9uLlZhbHVlID0gIkRvd25zdHJlYW0iDQoJDQoJRmxvd0RpcmVjdGlvbi5HZXRWYWx1ZUxpc3RJdGVtKCJEb3duc3RyZWFtIikuSXNFbmFibGVkID0gVHJ1ZQ0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiVXBzdHJlYW0iKS5Jc0VuYWJsZWQgPSBGYWxzZQ0KRWxzZQ0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiRG93bnN0cmVhbSIpLklzRW5hYmxlZCA9IFRydWUNCglGbG93RGlyZWN0aW9uLkdldFZhbHVlTGlzdEl0ZW0oIlVwc3RyZWFtIikuSXNFbmFibGVkID0gVHJ1ZQ0KRW5kIElmDQoNCg0KDQoNCg0KJ1NldCBGbG93IERpcmVjdGlvbiBWaXNpYmlsaXR5DQpNZS5PcHRpb25zR3JvdXAuVmlzaWJsZSA9IE5vdCBVdGlscy5JczNQb3J0KE1lLnhGdW5jdGlvbmFsaXR5LlZhbHVlKQ0KDQoNClNlbGVjdCBDYXNlIE1lLkZsb3dEaXJlY3Rpb24uVmFsdWVBc1R5cGUNCglDYXNlICJVcHN0cmVhbSINCgkJTWUueE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkFycm93VXANCgkJJ2NoZWNrIHZhbHZlIGZsb3cgZGlyZWN0aW9uIGlzIGFsd2F5cyB1cCB0aHJ1IGl0J3MgY2VudGVyIHBvcnQNCgkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5TaWRlDQoJQ2FzZSAiRG93bnN0cmVhbSINCgkJTWUueE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkFycm93RG93bg0KCQknY2hlY2sgdmFsdmUgZmxvdyBkaXJlY3Rpb24gaXMgYWx3YXlzIHVwIHRocnUgaXQncyBjZW50ZXIgcG9ydA0KCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLkNlbnRlcg0KRW5kIFNlbGVjdA0KDQoNCidTZXQgQ3VzdG9tIFZpc2liaWxpdHkNClNlYWxNYXRlcmlhbC5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQp4UE4uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4RGVzY3JpcHRpb24uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4U3VwcGxpZXIuRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQoNCklmIElzQ3VzdG9tLlZhbHVlID0gRmFsc2UgVGhlbiANCgkNCgknU2V0IFBOIEFORCBERVNDDQoJeERlc2NyaXB0aW9uLlZhbHVlID0gIkNIRUNLIFZBTFZFIg0KCQ0KCQ0KCUlmIFV0aWxzLklzUHVyZ2UoTWUueEZ1bmN0aW9uYWxpdHkuVmFsdWUpDQoJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtQ0g0LTMiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAzIFBPUlQiDQoJRWxzZQ0KCQl4UE4uVmFsdWUgPSAiU1MtTVBDLUNINC0yIg0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMiBQT1JUIg0KCUVuZCBJZg0KCQ0KCUlmIFNlYWxNYXRlcmlhbC5WYWx1ZSA9ICJLYWxyZXoiIFRoZW4gDQoJCXhQTi5WYWx1ZSArPSAiLUtaIg0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgS0FMUkVaIg0KCUVuZCBJZgkNCgkNCkVuZCBJZg0KCQ==" 'Me_OnChildValueChanged

        'OnCodify CODE------
        EncodedOnCodifyCode = "DQo="

        ' Page chain runs from PropertiesPage to xPageOptions to FinishPage; each NextPageName
        ' must match the Name of the next page exactly.
        PropertiesPage.NextPageName = "xPageOptions"
        PropertiesPage.IconFilename = "PROPERTY_32x32.png"
        ConfigurationCode.Value = ""
        Author.Value = ""
        Description.Value = ""
        ' The remaining project properties start empty, except the customer selection, which
        ' starts on the custom entry.
        CustomerSelection.Value = "Custom..."
        Customer.Value = ""
        CustomerID.Value = ""
        CustomerAddress.Value = ""
        CustomerPhoneNumber.Value = ""
        Note.Value = ""
        FinishPage.IconFilename = "GREEN_CHECK_32.png"
        PathToResults.Value = ""
        CreateConfigurationFolder.Value = True

        Dim pageCaption As New LanguageTag("Check Valve Options", "eng")
        xPageOptions.LocalizedCaptions.Add(pageCaption)
        Dim pageDescription As New LanguageTag("A check valve is a mechanical device which normally allows fluid (liquid or gas) to flow through it in only one direction", "eng")
        xPageOptions.LocalizedDescriptions.Add(pageDescription)
        ' Without UseCustomCaption the page does not use the caption added above.
        xPageOptions.UseCustomCaption = True
        xPageOptions.Name = "xPageOptions"
        xPageOptions.EncodedOnLoadPageCode = "DQo="
        ' Sends the user from the options page straight to the finish page.
        xPageOptions.NextPageName = "FinishPage"
        ' Index 2 places this page after the properties page in the page order.
        xPageOptions.Index = 2

        ' Hides every interface field from the user; they are still read and written by code.
        InterfaceFields.Visible = False
        xFunctionality.Name = "xFunctionality"
        xFunctionality.EncodedValueChangedCode = "DQoNCg=="
        ' The range 0 to 100 bounds the integer position codes that xFunctionality can hold; a
        ' value outside every listed Schem member falls to Case Else and is not allowed.
        xFunctionality.Max = 100
        xFunctionality.Min = 0
        ' Starting value 0 is written to the field before any handler is attached.
        xFunctionality.Value = 0
        xAllowFunctionality.Name = "xAllowFunctionality"
        xAllowFunctionality.Value = False
        xActuator.Name = "xActuator"
        ' xActuator, xIOFitting, xCommonPort and xControlPort are bounded integer codes that this
        ' class never changes after construction.
        xActuator.Max = 4
        xActuator.Min = 0
        xActuator.Value = 0
        xMPCFlowDirection.Name = "xMPCFlowDirection"
        ' Range 0 to 2 bounds the MPCFlowDirection values written by Me_OnChildValueChanged.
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
        xTitle.Value = "Check Valve"
        xSymbolName.Name = "xSymbolName"
        xSymbolName.Value = "CheckValve"
        xIsControlComponent.Name = "xIsControlComponent"
        xIsControlComponent.Value = False
        xIOFitting.Name = "xIOFitting"
        xIOFitting.Max = 4
        xIOFitting.Min = 0
        xIOFitting.Value = 0
        xTopPort.Name = "xTopPort"
        ' xTopPort has no Min or Max; Me_OnChildValueChanged writes a TopPortType value into it
        ' depending on FlowDirection.
        xTopPort.Value = 0
        xAdapterID.Name = "xAdapterID"
        xAdapterID.Value = ""
        xSWName.Name = "xSWName"
        ' The drawing file names and path key are fixed for this component and are never changed
        ' by the handlers.
        xSWName.Value = "CheckValve.sldasm"
        xACADName.Name = "xACADName"
        xACADName.Value = "CheckValve"
        xPathName.Name = "xPathName"
        xPathName.Value = "CheckValvePartPath"
        xWeight.Name = "xWeight"
        ' Weight, volume and Cv are constants for this valve; Volume is shown with 3 decimals, so
        ' 0.051 displays as written.
        xWeight.Value = 0.3
        xVolume.Name = "xVolume"
        xVolume.Precision = 3
        xVolume.Value = 0.051
        xCv.Name = "xCv"
        xCv.Value = 0.09
        InterfaceFields.Name = "InterfaceFields"

        Dim optionsCaption As New LanguageTag("Options", "eng")
        OptionsGroup.LocalizedCaptions.Add(optionsCaption)

        ' Items are created with FlowDirection as their owner; their texts must match the literals
        ' used by GetValueListItem and the Select Case in Me_OnChildValueChanged, or those lookups
        ' fail to match.
        Dim upstreamItem As New XComboBoxItem(FlowDirection, "Upstream", "arrow_up_blue.png")
        Dim downstreamItem As New XComboBoxItem(FlowDirection, "Downstream", "arrow_down_blue.png")
        FlowDirection.Name = "FlowDirection"
        Dim flowDescription As New LanguageTag("Flow Direction", "eng")
        FlowDirection.LocalizedDescriptions.Add(flowDescription)
        Dim flowCaption As New LanguageTag("Flow Direction", "eng")
        FlowDirection.LocalizedCaptions.Add(flowCaption)
        FlowDirection.EncodedValueChangedCode = "DQo="
        ' LimitToList keeps FlowDirection to the two item texts, which are the only cases the
        ' direction Select Case handles.
        FlowDirection.LimitToList = True
        ' 24 sets the height of the arrow images shown on each flow-direction card.
        FlowDirection.ValueListImageHeight = 24
        FlowDirection.UseCustomCaption = True
        ' The default of Upstream matches the first branch of the direction Select Case, so a
        ' fresh project maps to ArrowUp and TopPortType.Side once that method runs.
        FlowDirection.Value = "Upstream"

        ' Only the exact text Kalrez changes the part number; FKM is the base option and adds
        ' nothing.
        Dim fkmItem As New XComboBoxItem(SealMaterial, "FKM", "")
        Dim kalrezItem As New XComboBoxItem(SealMaterial, "Kalrez", "")
        SealMaterial.Name = "SealMaterial"
        Dim sealDescription As New LanguageTag("Select the seal material.  Default is FKM.", "eng")
        SealMaterial.LocalizedDescriptions.Add(sealDescription)
        Dim sealCaption As New LanguageTag("Seal Material", "eng")
        SealMaterial.LocalizedCaptions.Add(sealCaption)
        SealMaterial.LimitToList = True
        ' Seal items carry no images, so the image height is 0.
        SealMaterial.ValueListImageHeight = 0
        SealMaterial.UseCustomCaption = True
        ' Default seal is FKM, which gives the unsuffixed part number.
        SealMaterial.Value = "FKM"

        ' Disabled because, in standard mode, the part number is computed and must not be edited
        ' by hand.
        xPN.Enabled = False
        xPN.Name = "xPN"
        Dim pnCaption As New LanguageTag("PN", "eng")
        xPN.LocalizedCaptions.Add(pnCaption)
        xPN.UseCustomCaption = True
        xPN.Value = ""

        ' Disabled for the same reason as xPN; it is enabled only while IsCustom is True.
        xDescription.Enabled = False
        xDescription.Name = "xDescription"
        Dim descriptionCaption As New LanguageTag("Description", "eng")
        xDescription.LocalizedCaptions.Add(descriptionCaption)
        xDescription.UseCustomCaption = True
        xDescription.Value = ""

        xSupplier.Enabled = False
        xSupplier.Name = "xSupplier"
        Dim supplierDescription As New LanguageTag("The supplier of the component", "eng")
        xSupplier.LocalizedDescriptions.Add(supplierDescription)
        Dim supplierCaption As New LanguageTag("Supplier", "eng")
        xSupplier.LocalizedCaptions.Add(supplierCaption)
        xSupplier.UseCustomCaption = True
        ' This default supplier is the same literal that IsCustom_ValueChanged writes back when
        ' the custom flag is cleared.
        xSupplier.Value = "BELVOTRA"

        ' IsCustom keeps its change handler in two forms: the encoded code string assigned below
        ' and the compiled IsCustom_ValueChanged handler attached at the end of the constructor.
        IsCustom.Name = "IsCustom"
        Dim customDescription As New LanguageTag("Select to enter a custom 3rd party Check Valve", "eng")
        IsCustom.LocalizedDescriptions.Add(customDescription)
        Dim customCaption As New LanguageTag("Custom", "eng")
        IsCustom.LocalizedCaptions.Add(customCaption)
        IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVsc2UNCgl4U3VwcGxpZXIuVmFsdWUgPSAiU1dBR0VMT0siDQpFbmQgSWY="
        IsCustom.UseCustomCaption = True
        ' Starts in standard mode, so a new project shows computed part data and the seal
        ' selector.
        IsCustom.Value = False

        OptionsGroup.UseCustomCaption = True
        OptionsGroup.Name = "OptionsGroup"

        ' Handlers are attached only after every default above is assigned, so none of these
        ' handlers is subscribed while those values are written.
        AddHandler xFunctionality.ValueChanged, AddressOf xFunctionality_ValueChanged
        AddHandler FlowDirection.ValueChanged, AddressOf FlowDirection_ValueChanged
        AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
        AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
        AddHandler OnCodify, AddressOf Me_OnCodify
        AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged

        ' Cleared only after every field, default and handler is in place, which marks the end of
        ' construction.
        Initializing = False

    End Sub

    'Class Variables---
    Public WithEvents xPageOptions As ConfiguratorPage
    ''' <summary>
    ''' Every field and control is public and declared WithEvents, so their events can be handled by
    ''' the class.
    ''' </summary>
    Public WithEvents xPageOptionsControl As XPage
    Public WithEvents InterfaceFields As ConfiguratorGroup
    ''' <summary>
    ''' Layout position code; the input to every rule in Me_OnChildValueChanged.
    ''' </summary>
    Public WithEvents xFunctionality As IntegerField
    Public WithEvents xFunctionalityControl As XTextBox
    ''' <summary>
    ''' Output flag set by Me_OnChildValueChanged: True only for the Bow, Iso, Purge, TBot and TTop
    ''' positions.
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
    Public WithEvents xIOFitting As IntegerField
    ''' <summary>
    ''' Receives TopPortType.Side for Upstream and TopPortType.Center for Downstream.
    ''' </summary>
    Public WithEvents xTopPort As IntegerField
    Public WithEvents xAdapterID As TextField
    Public WithEvents xSWName As TextField
    Public WithEvents xACADName As TextField
    Public WithEvents xPathName As TextField
    Public WithEvents xWeight As DoubleField
    Public WithEvents xVolume As DoubleField
    Public WithEvents xVolumeControl As XTextBox
    Public WithEvents xCv As DoubleField
    Public WithEvents OptionsGroup As ConfiguratorGroup
    ''' <summary>
    ''' Text field holding Upstream or Downstream; it may be forced by the layout position.
    ''' </summary>
    Public WithEvents FlowDirection As TextField
    Public WithEvents FlowDirectionControl As XCardBox
    Public WithEvents SealMaterial As TextField
    Public WithEvents SealMaterialControl As XComboBox
    Public WithEvents xPN As TextField
    Public WithEvents xPNControl As XTextBox
    Public WithEvents xDescription As TextField
    Public WithEvents xDescriptionControl As XMultilineTextBox
    Public WithEvents xSupplier As TextField
    Public WithEvents xSupplierControl As XTextBox
    ''' <summary>
    ''' When True, the user supplies part number, description and supplier, and the computed branch
    ''' of Me_OnChildValueChanged is skipped.
    ''' </summary>
    Public WithEvents IsCustom As BooleanField
    Public WithEvents IsCustomControl As XCheckBox

    'Class Functions
    Public Sub xFunctionality_ValueChanged(OldValue As Object, NewValue As Object)

    End Sub
    Public Sub FlowDirection_ValueChanged(OldValue As Object, NewValue As Object)

    End Sub
    ''' <summary>
    ''' Turning custom on empties part number, description and supplier so the user starts from
    ''' blank third-party fields; turning it off restores only the default supplier, because
    ''' Me_OnChildValueChanged rewrites part number and description whenever IsCustom is False.
    ''' </summary>
    Public Sub IsCustom_ValueChanged(OldValue As Object, NewValue As Object)
        ' Both branches overwrite whatever was typed, so toggling the flag twice loses a custom
        ' supplier entry.
        If IsCustom.Value = True Then

            xPN.Value = ""
            xDescription.Value = ""
            xSupplier.Value = ""
        Else
            xSupplier.Value = "BELVOTRA"
        End If

    End Sub
    Public Sub xPageOptions_OnLoadPage()

    End Sub
    Public Sub Me_OnCodify()

    End Sub 'Me_OnCodify
    ''' <summary>
    ''' Recomputes all derived state in a fixed order: allowed flag, allowed flow directions,
    ''' OptionsGroup visibility, arrow and top port, field enabling, then standard part data.
    ''' Direction must be forced before it is mapped, because the mapping reads
    ''' FlowDirection.ValueAsType, which the forcing step may have just changed. The method ignores
    ''' which field changed and reads only current values, so it gives the same result however often
    ''' it runs.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(sender As ConfiguratorProject, changedField As Engine.IGenericField, oldValue As Object, newValue As Object)
        ' Each listed position sets the flag explicitly; grouped, True goes to BowBot*, BowTop*,
        ' Iso, IsoThru, Purge*, TBot* and TTop*, and False goes to every other listed member as
        ' well as to Case Else.
        Select Case xFunctionality.ValueAsType

            ' Bow positions, bottom and top, are allowed.
            Case CalsaNexInterfaces.Schem.BowBotLeft
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.BowBotRight
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.BowBotThru
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.BowTopLeft
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.BowTopRight
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.BowTopThru
                xAllowFunctionality.Value = True

            ' Down, End, IO, ManSpool, Spool, ThreeWay, Thru and Up positions are all rejected, as
            ' is Empty.
            Case CalsaNexInterfaces.Schem.DownLeft
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.DownRight
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.DownThru
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.Empty
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.EndDown
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.EndUp
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.EndThru
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.EndLeft
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.EndRight
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.IODown
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.IOLeft
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.IORight
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.IOUp
                xAllowFunctionality.Value = False

            ' Iso positions are allowed, though they fall to the final branch of the direction
            ' rules, which leaves both directions open.
            Case CalsaNexInterfaces.Schem.Iso
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.IsoThru
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.ManSpool
                xAllowFunctionality.Value = False

            ' Purge positions are allowed, and they also select the 3-port part number further
            ' down.
            Case CalsaNexInterfaces.Schem.PurgeLeft
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.PurgeRight
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.PurgeThru
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.Spool
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.TBotLeft
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.TBotRight
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.TBotThru
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.ThreeWayLeft
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.ThreeWayRight
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.ThreeWayThru
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.ThruLeft
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.ThruRight
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.ThruThru
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.TTopLeft
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.TTopRight
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.TTopThru
                xAllowFunctionality.Value = True

            Case CalsaNexInterfaces.Schem.UpLeft
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.UpRight
                xAllowFunctionality.Value = False

            Case CalsaNexInterfaces.Schem.UpThru
                xAllowFunctionality.Value = False

            ' Any code not named above, for example a value inside 0 to 100 that matches no Schem
            ' member, is rejected.
            Case Else
                xAllowFunctionality.Value = False
        End Select


        'beause CV is directional, we must make sure the direction works with the functionality
        If Utils.IsTBot(xFunctionality.Value) Or Utils.IsBowBot(xFunctionality.Value) Or Utils.IsPurge(xFunctionality.Value) Then
            ' Bottom and purge positions allow only Upstream; the value is set first so the
            ' selection lands on the one item left enabled. For example, TBotLeft forces Upstream,
            ' then ArrowUp and TopPortType.Side below.
            FlowDirection.Value = "Upstream"

            FlowDirection.GetValueListItem("Downstream").IsEnabled = False
            FlowDirection.GetValueListItem("Upstream").IsEnabled = True
        ElseIf Utils.IsTTop(xFunctionality.Value) Or Utils.IsBowTop(xFunctionality.Value) Then
            ' Top positions allow only Downstream; for example, BowTopRight forces Downstream,
            ' which maps to ArrowDown and TopPortType.Center below.
            FlowDirection.Value = "Downstream"

            FlowDirection.GetValueListItem("Downstream").IsEnabled = True
            FlowDirection.GetValueListItem("Upstream").IsEnabled = False
        Else
            ' Every other position re-enables both items and keeps the user's current choice,
            ' which undoes a lock left by an earlier bottom or top position.
            FlowDirection.GetValueListItem("Downstream").IsEnabled = True
            FlowDirection.GetValueListItem("Upstream").IsEnabled = True
        End If




        'Set Flow Direction Visibility
        OptionsGroup.Visible = Not Utils.Is3Port(xFunctionality.Value)


        ' Maps the direction text to the arrow and the top-port type; any text other than the two
        ' item names leaves both outputs unchanged, which LimitToList prevents in normal use.
        ' Visibility of OptionsGroup was set just above from Utils.Is3Port, independent of this
        ' mapping.
        Select Case FlowDirection.ValueAsType
            Case "Upstream"
                xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
                'check valve flow direction is always up thru it's center port
                xTopPort.Value = TopPortType.Side

            Case "Downstream"
                xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
                'check valve flow direction is always up thru it's center port
                xTopPort.Value = TopPortType.Center

        End Select


        'Set Custom Visibility
        SealMaterial.Visible = Not IsCustom.Value
        ' Enabling follows IsCustom directly, so custom mode makes the part fields editable and
        ' hides the seal selector, since a third-party part has no seal option here.
        xPN.Enabled = IsCustom.Value
        xDescription.Enabled = IsCustom.Value
        xSupplier.Enabled = IsCustom.Value


        'Set PN AND DESC
        If IsCustom.Value = False Then

            ' The description is rebuilt from its base text on every call; without this reset the
            ' appended port and seal suffixes would pile up on each change.
            xDescription.Value = "CHECK VALVE"


            ' Worked case: PurgeLeft with Kalrez gives part number SS-MPC-CH4-3-KZ and description
            ' CHECK VALVE, 3 PORT, KALREZ; TBotLeft with FKM gives SS-MPC-CH4-2 and CHECK VALVE, 2
            ' PORT.
            If Utils.IsPurge(xFunctionality.Value) Then
                xPN.Value = "SS-MPC-CH4-3"
                xDescription.Value += ", 3 PORT"
            Else
                ' Every non-purge position, including rejected and 3-port ones, gets the 2-port
                ' number, because this test checks only Utils.IsPurge.
                xPN.Value = "SS-MPC-CH4-2"

                xDescription.Value += ", 2 PORT"
            End If

            ' The suffix is appended after the port choice, so it always ends the part number and
            ' the description.
            If SealMaterial.Value = "Kalrez" Then
                xPN.Value += "-KZ"
                xDescription.Value += ", KALREZ"
            End If

        End If


    End Sub
    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs


    End Sub

End Class
