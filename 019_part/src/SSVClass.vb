Imports Engine

Imports CalsaNexInterfaces

''' <summary>
''' Project for a stream selector valve. The constructor builds one options page with two field
''' groups, sets every default and attaches the handlers. Me_OnChildValueChanged then works out the
''' part number, description, file and path names, weight, volume and flow coefficient from the
''' current choices.
''' </summary>
Public Class SSVClass
    Inherits ConfiguratorProject

    ''' <summary>
    ''' Page that holds both field groups. PropertiesPage leads to it and it leads to FinishPage, so
    ''' it sits between those two in the page sequence.
    ''' </summary>
    Public WithEvents xPageOptions As ConfiguratorPage
    Public WithEvents xPageOptionsControl As XPage
    ''' <summary>
    ''' The constructor hides this whole group, so its fields are fixed defaults or values written
    ''' by the change handler, not user input.
    ''' </summary>
    Public WithEvents InterfaceFields As ConfiguratorGroup
    ''' <summary>
    ''' Integer that the change handler compares against a single value; that comparison alone
    ''' decides xAllowFunctionality.
    ''' </summary>
    Public WithEvents xFunctionality As IntegerField
    Public WithEvents xFunctionalityControl As XTextBox
    ''' <summary>
    ''' Derived flag with no control of its own; every handler run overwrites it.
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
    ''' <summary>
    ''' Unlike xSWName, the change handler never writes this field, so it keeps its empty default.
    ''' </summary>
    Public WithEvents xACADName As TextField
    Public WithEvents xPathName As TextField
    Public WithEvents xPathNameControl As XTextBox
    ''' <summary>
    ''' Stream count, limited to 1 through 10. It goes into the part number, description and path
    ''' name, and it selects the weight and volume row.
    ''' </summary>
    Public WithEvents xStreams As IntegerField
    ''' <summary>
    ''' Weight and volume come only from the stream-count table in the change handler. They have no
    ''' control, and they keep their last values when no table row matches.
    ''' </summary>
    Public WithEvents xWeight As DoubleField
    Public WithEvents xVolume As DoubleField
    ''' <summary>
    ''' Flow coefficient; the change handler sets the same constant whatever the choices are.
    ''' </summary>
    Public WithEvents xCv As DoubleField
    Public WithEvents xCvControl As XTextBox
    ''' <summary>
    ''' Group that holds the user's choices together with the disabled result fields xPN,
    ''' xDescription and xSupplier.
    ''' </summary>
    Public WithEvents OptionsGroup As ConfiguratorGroup
    ''' <summary>
    ''' The change handler matches this exact text against the three combo item names. Renaming an
    ''' item would drop both its part-number code and its description phrase.
    ''' </summary>
    Public WithEvents SealMaterial As TextField
    Public WithEvents SealMaterialControl As XComboBox
    Public WithEvents ElectronicPositionSensor As BooleanField
    Public WithEvents ElectronicPositionSensorControl As XCheckBox
    Public WithEvents IntrinsicallySafe As BooleanField
    Public WithEvents IntrinsicallySafeControl As XCheckBox
    ''' <summary>
    ''' Part number, rebuilt from its base text on every change. Its value just before the optional
    ''' final M also becomes xSWName.
    ''' </summary>
    Public WithEvents xPN As TextField
    Public WithEvents xPNControl As XTextBox
    Public WithEvents xDescription As TextField
    Public WithEvents xDescriptionControl As XMultilineTextBox
    ''' <summary>
    ''' Fixed text set in the constructor; the change handler never touches it.
    ''' </summary>
    Public WithEvents xSupplier As TextField
    Public WithEvents xSupplierControl As XTextBox
    ''' <summary>
    ''' Vent option. It is hidden on the page, yet it adds a part-number suffix, a description
    ''' phrase and a path-name suffix, and it switches the weight and volume columns.
    ''' </summary>
    Public WithEvents xARV As BooleanField
    Public WithEvents xARVControl As XCheckBox
    ''' <summary>
    ''' Port type for the vent, limited to 0 and 1; only the value 0 adds the trailing M to the part
    ''' number.
    ''' </summary>
    Public WithEvents xARVPortType As IntegerField
    Public WithEvents xARVPortTypeControl As XTextBox

    ''' <summary>
    ''' Builds the field tree first, then sets defaults, captions and descriptions, and attaches
    ''' handlers last. Every group or field is created with its parent passed in, so a parent must
    ''' exist before its children.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
        MyBase.New(parentConfigurator, path, owningApp, name)

        Me.xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
        Me.xPageOptionsControl = New XPage(Me.xPageOptions)
        Me.InterfaceFields = New ConfiguratorGroup(Me.xPageOptions, "InterfaceFields")
        Me.xFunctionality = New IntegerField(Me.InterfaceFields, "xFunctionality")
        Me.xFunctionalityControl = New XTextBox(Me.xFunctionality)
        Me.xAllowFunctionality = New BooleanField(Me.InterfaceFields, "xAllowFunctionality")
        Me.xActuator = New IntegerField(Me.InterfaceFields, "xActuator")
        Me.xActuatorControl = New XTextBox(Me.xActuator)
        Me.xMPCFlowDirection = New IntegerField(Me.InterfaceFields, "xMPCFlowDirection")
        Me.xMPCFlowDirectionControl = New XTextBox(Me.xMPCFlowDirection)
        Me.xNormallyOpen = New BooleanField(Me.InterfaceFields, "xNormallyOpen")
        Me.xNormallyOpenControl = New XCheckBox(Me.xNormallyOpen)
        Me.xCommonPort = New IntegerField(Me.InterfaceFields, "xCommonPort")
        Me.xCommonPortControl = New XTextBox(Me.xCommonPort)
        Me.xControlPort = New IntegerField(Me.InterfaceFields, "xControlPort")
        Me.xControlPortControl = New XTextBox(Me.xControlPort)
        Me.xTitle = New TextField(Me.InterfaceFields, "xTitle")
        Me.xTitleControl = New XTextBox(Me.xTitle)
        Me.xSymbolName = New TextField(Me.InterfaceFields, "xSymbolName")
        Me.xSymbolNameControl = New XTextBox(Me.xSymbolName)
        Me.xIsControlComponent = New BooleanField(Me.InterfaceFields, "xIsControlComponent")
        Me.xIsControlComponentControl = New XCheckBox(Me.xIsControlComponent)
        Me.xIOFitting = New IntegerField(Me.InterfaceFields, "xIOFitting")
        Me.xTopPort = New IntegerField(Me.InterfaceFields, "xTopPort")
        Me.xAdapterID = New TextField(Me.InterfaceFields, "xAdapterID")
        Me.xSWName = New TextField(Me.InterfaceFields, "xSWName")
        Me.xACADName = New TextField(Me.InterfaceFields, "xACADName")
        Me.xPathName = New TextField(Me.InterfaceFields, "xPathName")
        Me.xPathNameControl = New XTextBox(Me.xPathName)
        Me.xStreams = New IntegerField(Me.InterfaceFields, "xStreams")
        Me.xWeight = New DoubleField(Me.InterfaceFields, "xWeight")
        Me.xVolume = New DoubleField(Me.InterfaceFields, "xVolume")
        Me.xCv = New DoubleField(Me.InterfaceFields, "xCv")
        Me.xCvControl = New XTextBox(Me.xCv)
        Me.OptionsGroup = New ConfiguratorGroup(Me.xPageOptions, "OptionsGroup")
        Me.SealMaterial = New TextField(Me.OptionsGroup, "SealMaterial")
        Me.SealMaterialControl = New XComboBox(Me.SealMaterial)
        Me.ElectronicPositionSensor = New BooleanField(Me.OptionsGroup, "ElectronicPositionSensor")
        Me.ElectronicPositionSensorControl = New XCheckBox(Me.ElectronicPositionSensor)
        Me.IntrinsicallySafe = New BooleanField(Me.OptionsGroup, "IntrinsicallySafe")
        Me.IntrinsicallySafeControl = New XCheckBox(Me.IntrinsicallySafe)
        Me.xPN = New TextField(Me.OptionsGroup, "xPN")
        Me.xPNControl = New XTextBox(Me.xPN)
        Me.xDescription = New TextField(Me.OptionsGroup, "xDescription")
        Me.xDescriptionControl = New XMultilineTextBox(Me.xDescription)
        Me.xSupplier = New TextField(Me.OptionsGroup, "xSupplier")
        Me.xSupplierControl = New XTextBox(Me.xSupplier)
        Me.xARV = New BooleanField(Me.OptionsGroup, "xARV")
        Me.xARVControl = New XCheckBox(Me.xARV)
        Me.xARVPortType = New IntegerField(Me.OptionsGroup, "xARVPortType")
        Me.xARVPortTypeControl = New XTextBox(Me.xARVPortType)

        ' Each tag pairs English text with the "eng" code and is added further down to the caption
        ' or description list of a page, group or field.
        Dim optionsGroupCaption As LanguageTag
        Dim xSupplierCaption As LanguageTag
        Dim xSupplierDescription As LanguageTag
        Dim sealMaterialDescription As LanguageTag
        Dim electronicPositionSensorDescription As LanguageTag
        Dim sealMaterialCaption As LanguageTag
        Dim xPNDescription As LanguageTag
        Dim xPageOptionsDescription As LanguageTag
        Dim xDescriptionDescription As LanguageTag
        Dim electronicPositionSensorCaption As LanguageTag
        Dim xPNCaption As LanguageTag
        Dim intrinsicallySafeCaption As LanguageTag
        Dim intrinsicallySafeDescription As LanguageTag
        Dim xDescriptionCaption As LanguageTag
        Dim xPageOptionsCaption As LanguageTag


        Dim sealMaterialSimrizItem As XComboBoxItem
        Dim sealMaterialKalrezItem As XComboBoxItem
        Dim sealMaterialFkmItem As XComboBoxItem
        Dim assemblyPath As StringClass
        Dim importItem As StringClass

        ' Adds the interfaces namespace to the project's import list, matching the Imports at the
        ' top of this file. The referenced assembly path is added separately below.
        importItem = New StringClass("CalsaNexInterfaces")
        Me.[Imports].Add(importItem)

        ' Assigned as an encoded string, as is. The handler methods of this class are attached
        ' separately by AddHandler at the end of this constructor.
        Me.EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="

        ' The path starts with a bracketed directory token rather than a fixed folder.
        assemblyPath = New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
        Me.ReferencedAssemblyPaths.Add(assemblyPath)

        Me.EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLlNTVg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgRWxzZQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCkVuZCBTZWxlY3QNCg0KDQoNCidVSSB1cGRhdGVzDQpNZS5JbnRyaW5zaWNhbGx5U2FmZS5WaXNpYmxlID0gRWxlY3Ryb25pY1Bvc2l0aW9uU2Vuc29yLlZhbHVlDQoNCidQTiBhbmQgRGVzY3JpcHRpb24NCnhQTi5WYWx1ZSA9ICJTUy1TU1YiDQp4RGVzY3JpcHRpb24uVmFsdWUgPSAiU1RSRUFNIFNFTEVDVE9SIFZBTFZFLCAiICsgeFN0cmVhbXMuVmFsdWVBc1RleHQgKyAiIFNUUkVBTVMiDQoNClNlbGVjdCBDYXNlIFNlYWxNYXRlcmlhbC5WYWx1ZUFzVGV4dA0KCUNhc2UgIkZLTSINCgkJeFBOLlZhbHVlICs9ICItViINCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEZLTSBTRUFMUyINCglDYXNlICJLYWxyZXoiDQoJCXhQTi5WYWx1ZSArPSAiLUsiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBLQUxSRVogU0VBTFMiDQoJQ2FzZSAiU2ltcml6Ig0KCQl4UE4uVmFsdWUgKz0gIi1aIg0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgU0lNUklaIFNFQUxTIg0KRW5kIFNlbGVjdA0KDQp4UE4uVmFsdWUgKz0gIi0iICsgeFN0cmVhbXMuVmFsdWVBc1RleHQgKyAiLU1QQyINCg0KSWYgRWxlY3Ryb25pY1Bvc2l0aW9uU2Vuc29yLlZhbHVlID0gdHJ1ZSB0aGVuDQoJaWYgSW50cmluc2ljYWxseVNhZmUuVmFsdWUgPSB0cnVlIHRoZW4NCgkJeFBOLlZhbHVlICs9ICItUFMtSVMiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBFTEVDVFJPTklDIFBPU0lUSU9OIFNFTlNPUiwgSU5UUklOU0lDQUxMWSBTQUZFIg0KCWVsc2UNCgkJeFBOLlZhbHVlICs9ICItUFMiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBFTEVDVFJPTklDIFBPU0lUSU9OIFNFTlNPUiINCgllbmQgaWYNCmVuZCBpZg0KDQonUGF0aCBOYW1lDQp4UGF0aE5hbWUuVmFsdWUgPSAiU1NWIiArIHhTdHJlYW1zLlZhbHVlQXNUZXh0DQoNCmlmIHhBUlYuVmFsdWUgPSB0cnVlIHRoZW4NCgl4UE4uVmFsdWUgKz0gIi1BUlYiDQoJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEFUTU9TUEhFUklDIFJFRkVSRU5DRSBWRU5UIg0KCXhQYXRoTmFtZS5WYWx1ZSArPSAiQVJWIg0KRW5kIElmDQoNCnhTV05hbWUuVmFsdWUgPSB4UE4uVmFsdWVBc1RleHQgKyAiLnNsZHBydCINCg0KJ2lmIHRoZSBBUlYgcG9ydCB0eXBlIGlzIE1QQyB0aGVuIHdlIG5lZWQgdG8gYWRkIGFuIE0gdG8gdGhlIHBhcnQgbnVtYmVyDQppZiB4QVJWLlZhbHVlID0gdHJ1ZSBBbmQgeEFSVlBvcnRUeXBlLlZhbHVlID0gU1NWT3V0bGV0VHlwZUVudW0uTVBDIFRoZW4NCgl4UE4uVmFsdWUgKz0gIk0iDQpFbmQgSWYNCg0KU2VsZWN0IENhc2UgeFN0cmVhbXMuVmFsdWVBc1R5cGUNCgkNCglDYXNlIDINCgkJSWYgTm90IHhBUlYuVmFsdWUgdGhlbg0KCQkJeFdlaWdodC5WYWx1ZSA9IDUuNTMNCgkJCXhWb2x1bWUuVmFsdWUgPSAwLjQzMw0KCQlFbHNlDQoJCQl4V2VpZ2h0LlZhbHVlID0gOS43OA0KCQkJeFZvbHVtZS5WYWx1ZSA9IDAuNTY2DQoJCUVuZCBJZg0KCWNhc2UgMw0KCQlJZiBOb3QgeEFSVi5WYWx1ZSB0aGVuDQoJCQl4V2VpZ2h0LlZhbHVlID0gNy43NQ0KCQkJeFZvbHVtZS5WYWx1ZSA9IDAuNTY2DQoJCUVsc2UNCgkJCXhXZWlnaHQuVmFsdWUgPSAxMi4wMA0KCQkJeFZvbHVtZS5WYWx1ZSA9IDAuNjk5DQoJCUVuZCBJZg0KCWNhc2UgNA0KCQlJZiBOb3QgeEFSVi5WYWx1ZSB0aGVuDQoJCQl4V2VpZ2h0LlZhbHVlID0gOS45Nw0KCQkJeFZvbHVtZS5WYWx1ZSA9IDAuNjk5DQoJCUVsc2UNCgkJCXhXZWlnaHQuVmFsdWUgPSAxNC4yMg0KCQkJeFZvbHVtZS5WYWx1ZSA9IDAuODMyDQoJCUVuZCBJZg0KCWNhc2UgNQ0KCQlJZiBOb3QgeEFSVi5WYWx1ZSB0aGVuDQoJCQl4V2VpZ2h0LlZhbHVlID0xMi4xOA0KCQkJeFZvbHVtZS5WYWx1ZSA9IDAuODMyDQoJCUVsc2UNCgkJCXhXZWlnaHQuVmFsdWUgPSAxNi40Mw0KCQkJeFZvbHVtZS5WYWx1ZSA9IDAuOTY1DQoJCUVuZCBJZg0KCWNhc2UgNg0KCQlJZiBOb3QgeEFSVi5WYWx1ZSB0aGVuDQoJCQl4V2VpZ2h0LlZhbHVlID0gMTQuNDANCgkJCXhWb2x1bWUuVmFsdWUgPSAwLjk2NQ0KCQlFbHNlDQoJCQl4V2VpZ2h0LlZhbHVlID0gMTguNjUNCgkJCXhWb2x1bWUuVmFsdWUgPSAxLjA5OA0KCQlFbmQgSWYNCgljYXNlIDcNCgkJSWYgTm90IHhBUlYuVmFsdWUgdGhlbg0KCQkJeFdlaWdodC5WYWx1ZSA9IDE2LjYyDQoJCQl4Vm9sdW1lLlZhbHVlID0gMS4wOTYNCgkJRWxzZQ0KCQkJeFdlaWdodC5WYWx1ZSA9IDIwLjg3DQoJCQl4Vm9sdW1lLlZhbHVlID0gMS4yMjkNCgkJRW5kIElmDQoJY2FzZSA4DQoJCUlmIE5vdCB4QVJWLlZhbHVlIHRoZW4NCgkJCXhXZWlnaHQuVmFsdWUgPSAxOC44Mw0KCQkJeFZvbHVtZS5WYWx1ZSA9IDEuMjMxDQoJCUVsc2UNCgkJCXhXZWlnaHQuVmFsdWUgPSAyMy4wOA0KCQkJeFZvbHVtZS5WYWx1ZSA9IDEuMzY0DQoJCUVuZCBJZg0KCWNhc2UgOQ0KCQlJZiBOb3QgeEFSVi5WYWx1ZSB0aGVuDQoJCQl4V2VpZ2h0LlZhbHVlID0gMjEuMDUNCgkJCXhWb2x1bWUuVmFsdWUgPSAxLjM2NA0KCQlFbHNlDQoJCQl4V2VpZ2h0LlZhbHVlID0gMjUuMzANCgkJCXhWb2x1bWUuVmFsdWUgPSAxLjQ5Nw0KCQlFbmQgSWYNCgljYXNlIDEwDQoJCUlmIE5vdCB4QVJWLlZhbHVlIHRoZW4NCgkJCXhXZWlnaHQuVmFsdWUgPSAyMy4yNw0KCQkJeFZvbHVtZS5WYWx1ZSA9IDEuNDk3DQoJCUVsc2UNCgkJCXhXZWlnaHQuVmFsdWUgPSAyNy41Mg0KCQkJeFZvbHVtZS5WYWx1ZSA9IDEuNjMwDQoJCUVuZCBJZgkNCgkNCkVuZCBTZWxlY3QJDQoJDQp4Q3YuVmFsdWUgPSAwLjIw"
        Me.EncodedOnCodifyCode = "DQoNCg=="
        ' Starts the page chain: PropertiesPage, then xPageOptions, then FinishPage as set on
        ' xPageOptions below.
        Me.PropertiesPage.NextPageName = "xPageOptions"
        Me.PropertiesPage.IconFilename = "PROPERTY_32x32.png"
        ' Project metadata starts empty. Only the customer selection and the configuration-folder
        ' option get non-empty defaults.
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

        xPageOptionsCaption = New LanguageTag("SSV Options", "eng")
        Me.xPageOptions.LocalizedCaptions.Add(xPageOptionsCaption)
        xPageOptionsDescription = New LanguageTag("Stream Selector Valve", "eng")
        Me.xPageOptions.LocalizedDescriptions.Add(xPageOptionsDescription)
        Me.xPageOptions.UseCustomCaption = True
        Me.xPageOptions.Name = "xPageOptions"
        Me.xPageOptions.EncodedOnLoadPageCode = "DQo="
        Me.xPageOptions.NextPageName = "FinishPage"
        Me.xPageOptions.Index = 2
        ' Hiding the group hides every interface field at once, including those built with their
        ' own controls, such as xTitle, xPathName and xCv.
        Me.InterfaceFields.Visible = False
        Me.xFunctionality.Name = "xFunctionality"
        ' The range is 0 to 100 and the start is 0. At the default the handler's comparison fails,
        ' so xAllowFunctionality stays False.
        Me.xFunctionality.Max = 100
        Me.xFunctionality.Min = 0
        Me.xFunctionality.Value = 0
        Me.xAllowFunctionality.Name = "xAllowFunctionality"
        Me.xAllowFunctionality.Value = False
        Me.xActuator.Name = "xActuator"
        Me.xActuator.Max = 4
        Me.xActuator.Min = 0
        Me.xActuator.Value = 0
        Me.xMPCFlowDirection.Name = "xMPCFlowDirection"
        Me.xMPCFlowDirection.Max = 2
        Me.xMPCFlowDirection.Min = 0
        Me.xMPCFlowDirection.Value = 0
        Me.xNormallyOpen.Name = "xNormallyOpen"
        Me.xNormallyOpen.Value = False
        Me.xCommonPort.Name = "xCommonPort"
        Me.xCommonPort.Max = 2
        Me.xCommonPort.Min = 0
        Me.xCommonPort.Value = 0
        Me.xControlPort.Name = "xControlPort"
        Me.xControlPort.Max = 2
        Me.xControlPort.Min = 0
        Me.xControlPort.Value = 0
        Me.xTitle.Name = "xTitle"
        Me.xTitle.Value = "SSV"
        Me.xSymbolName.Name = "xSymbolName"
        Me.xSymbolName.Value = "Empty"
        Me.xIsControlComponent.Name = "xIsControlComponent"
        Me.xIsControlComponent.Value = True
        Me.xIOFitting.Name = "xIOFitting"
        Me.xIOFitting.Max = 4
        Me.xIOFitting.Min = 0
        Me.xIOFitting.Value = 0
        Me.xTopPort.Name = "xTopPort"
        Me.xTopPort.Max = 2
        Me.xTopPort.Min = 0
        Me.xTopPort.Value = 0
        Me.xAdapterID.Name = "xAdapterID"
        Me.xAdapterID.Value = ""
        Me.xSWName.Name = "xSWName"
        Me.xSWName.Value = ""
        Me.xACADName.Name = "xACADName"
        Me.xACADName.Value = ""
        Me.xPathName.Name = "xPathName"
        ' Starting path name only. The first handler run replaces it with SSV followed by the
        ' stream count.
        Me.xPathName.Value = "GenericPartPath"
        Me.xStreams.Name = "xStreams"
        ' Range 1 to 10 with default 1. The weight table in the handler has rows only for 2
        ' through 10, so at the default xWeight and xVolume keep their initial 0.
        Me.xStreams.Max = 10
        Me.xStreams.Min = 1
        Me.xStreams.Value = 1
        Me.xWeight.Name = "xWeight"
        Me.xWeight.Value = 0
        Me.xVolume.Name = "xVolume"
        Me.xVolume.Value = 0
        Me.xCv.Name = "xCv"
        ' Starts at 1, but every handler run sets it to 0.20.
        Me.xCv.Value = 1
        Me.InterfaceFields.Name = "InterfaceFields"
        optionsGroupCaption = New LanguageTag("Options", "eng")
        Me.OptionsGroup.LocalizedCaptions.Add(optionsGroupCaption)
        ' These three items are the only seal values the handler recognizes. LimitToList below
        ' keeps the user from typing any other value.
        sealMaterialFkmItem = New XComboBoxItem(Me.SealMaterial, "FKM", "")
        sealMaterialKalrezItem = New XComboBoxItem(Me.SealMaterial, "Kalrez", "")
        sealMaterialSimrizItem = New XComboBoxItem(Me.SealMaterial, "Simriz", "")
        Me.SealMaterial.Name = "SealMaterial"
        sealMaterialDescription = New LanguageTag("Select the material of the seal used in the Stream Selector Valve", "eng")
        Me.SealMaterial.LocalizedDescriptions.Add(sealMaterialDescription)
        sealMaterialCaption = New LanguageTag("Seal Material", "eng")
        Me.SealMaterial.LocalizedCaptions.Add(sealMaterialCaption)
        Me.SealMaterial.LimitToList = True
        Me.SealMaterial.UseCustomCaption = True
        ' Default seal. On the first handler run it gives the part-number code -V and the phrase
        ' ", FKM SEALS".
        Me.SealMaterial.Value = "FKM"
        Me.ElectronicPositionSensor.Name = "ElectronicPositionSensor"
        electronicPositionSensorDescription = New LanguageTag("Electronic Position Sensors transmit a signal to an electric device indicating the CLOSED position of the SSV", "eng")
        Me.ElectronicPositionSensor.LocalizedDescriptions.Add(electronicPositionSensorDescription)
        electronicPositionSensorCaption = New LanguageTag("Electronic Position Sensor", "eng")
        Me.ElectronicPositionSensor.LocalizedCaptions.Add(electronicPositionSensorCaption)
        Me.ElectronicPositionSensor.UseCustomCaption = True
        Me.ElectronicPositionSensor.Value = False
        ' The handler shows this field only while ElectronicPositionSensor is True. When it is
        ' hidden, a leftover True has no effect, because the handler reads it only inside the
        ' sensor branch.
        Me.IntrinsicallySafe.Name = "IntrinsicallySafe"
        intrinsicallySafeDescription = New LanguageTag("Whether or not the Electronic Position Sensor is intrinsically safe.", "eng")
        Me.IntrinsicallySafe.LocalizedDescriptions.Add(intrinsicallySafeDescription)
        intrinsicallySafeCaption = New LanguageTag("Intrinsically Safe", "eng")
        Me.IntrinsicallySafe.LocalizedCaptions.Add(intrinsicallySafeCaption)
        Me.IntrinsicallySafe.UseCustomCaption = True
        Me.IntrinsicallySafe.Value = False
        ' Disabled because the handler rewrites it on every change; it works as a displayed
        ' result, not as an input.
        Me.xPN.Enabled = False
        Me.xPN.Name = "xPN"
        xPNDescription = New LanguageTag("Enter a part number for the generic component.  The part number you enter will be used in the BOM.", "eng")
        Me.xPN.LocalizedDescriptions.Add(xPNDescription)
        xPNCaption = New LanguageTag("PN", "eng")
        Me.xPN.LocalizedCaptions.Add(xPNCaption)
        Me.xPN.UseCustomCaption = True
        Me.xPN.Value = ""
        ' Disabled for the same reason as xPN: the handler rebuilds it on every change.
        Me.xDescription.Enabled = False
        Me.xDescription.Name = "xDescription"
        xDescriptionDescription = New LanguageTag("Enter the description for the generic component.  The description you enter will be used in the BOM.", "eng")
        Me.xDescription.LocalizedDescriptions.Add(xDescriptionDescription)
        xDescriptionCaption = New LanguageTag("Description", "eng")
        Me.xDescription.LocalizedCaptions.Add(xDescriptionCaption)
        Me.xDescription.UseCustomCaption = True
        Me.xDescription.Value = ""
        Me.xSupplier.Enabled = False
        Me.xSupplier.Name = "xSupplier"
        xSupplierDescription = New LanguageTag("The supplier of the component", "eng")
        Me.xSupplier.LocalizedDescriptions.Add(xSupplierDescription)
        xSupplierCaption = New LanguageTag("Supplier", "eng")
        Me.xSupplier.LocalizedCaptions.Add(xSupplierCaption)
        Me.xSupplier.UseCustomCaption = True
        Me.xSupplier.Value = "BELVOTRA"
        ' Hidden and False by default, so on this page the user cannot switch on the vent suffixes
        ' or the heavier table column.
        Me.xARV.Visible = False
        Me.xARV.Name = "xARV"
        Me.xARV.Value = False
        Me.xARVPortType.Visible = False
        Me.xARVPortType.Name = "xARVPortType"
        ' Range 0 to 1. The handler adds the extra M only when this is 0 and xARV is True.
        Me.xARVPortType.Max = 1
        Me.xARVPortType.Min = 0
        Me.xARVPortType.Value = 0
        Me.OptionsGroup.UseCustomCaption = True
        Me.OptionsGroup.Name = "OptionsGroup"

        ' Handlers are attached after all defaults, so the default assignments above are made
        ' before these handlers are connected.
        AddHandler Me.xPageOptions.OnLoadPage, AddressOf Me.xPageOptions_OnLoadPage
        AddHandler Me.OnCodify, AddressOf Me.Me_OnCodify
        AddHandler Me.OnChildValueChanged, AddressOf Me.Me_OnChildValueChanged
        ' Last step of construction, after every default and handler is in place.
        Me.Initializing = False

    End Sub

    Public Sub xPageOptions_OnLoadPage()

    End Sub
    Public Sub Me_OnCodify()

    End Sub
    ''' <summary>
    ''' Works out every derived field again on each child change and ignores sender, changedField,
    ''' oldValue and newValue. Results depend only on current values, so the order of user edits
    ''' never matters. Each string starts from fixed base text instead of extending the previous
    ''' result, which keeps repeated runs from stacking suffixes.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
        ' Only the single value in the Case sets the flag. Every other value, including the
        ' default 0, clears it.
        Select Case Me.xFunctionality.ValueAsType
            Case 62
                Me.xAllowFunctionality.Value = True
            Case Else
                Me.xAllowFunctionality.Value = False
        End Select



        'UI updates
        Me.IntrinsicallySafe.Visible = Me.ElectronicPositionSensor.Value

        'PN and Description
        Me.xPN.Value = "SS-SSV"
        ' The part number was reset to SS-SSV just above, and the description is reset here.
        ' Without these resets, each change would append another copy of every suffix. Example: 4
        ' streams give "STREAM SELECTOR VALVE, 4 STREAMS".
        Me.xDescription.Value = "STREAM SELECTOR VALVE, " + Me.xStreams.ValueAsText + " STREAMS"

        ' There is no Case Else. A seal text outside the three items adds no code or phrase,
        ' leaving SS-SSV followed directly by the stream segment.
        Select Case Me.SealMaterial.ValueAsText
            Case "FKM"
                Me.xPN.Value += "-V"
                Me.xDescription.Value += ", FKM SEALS"
            Case "Kalrez"
                Me.xPN.Value += "-K"
                Me.xDescription.Value += ", KALREZ SEALS"
            Case "Simriz"
                Me.xPN.Value += "-Z"
                Me.xDescription.Value += ", SIMRIZ SEALS"
        End Select

        ' Worked example: FKM with 4 streams gives SS-SSV-V-4-MPC at this point.
        Me.xPN.Value += "-" + Me.xStreams.ValueAsText + "-MPC"

        ' IntrinsicallySafe is read only inside this branch, so without the sensor it changes
        ' nothing even when True. Example: with both options on, SS-SSV-V-4-MPC becomes
        ' SS-SSV-V-4-MPC-PS-IS, and the description gains both phrases in that order.
        If Me.ElectronicPositionSensor.Value = True Then
            If Me.IntrinsicallySafe.Value = True Then
                Me.xPN.Value += "-PS-IS"
                Me.xDescription.Value += ", ELECTRONIC POSITION SENSOR, INTRINSICALLY SAFE"
            Else
                Me.xPN.Value += "-PS"
                Me.xDescription.Value += ", ELECTRONIC POSITION SENSOR"
            End If
        End If


        'Path Name
        Me.xPathName.Value = "SSV" + Me.xStreams.ValueAsText

        ' Path name example: 4 streams give SSV4, and with the vent SSV4ARV. The vent also appends
        ' -ARV to the part number and ", ATMOSPHERIC REFERENCE VENT" to the description.
        If Me.xARV.Value = True Then
            Me.xPN.Value += "-ARV"
            Me.xDescription.Value += ", ATMOSPHERIC REFERENCE VENT"
            Me.xPathName.Value += "ARV"
        End If

        ' Taken before the M suffix below, so the file name never contains that M. Example:
        ' SS-SSV-V-4-MPC-PS-IS-ARV gives SS-SSV-V-4-MPC-PS-IS-ARV.sldprt, while the part number
        ' goes on to become SS-SSV-V-4-MPC-PS-IS-ARVM. Moving this line below the suffix step
        ' would change every vented file name whose port type is 0.
        Me.xSWName.Value = Me.xPN.ValueAsText + ".sldprt"

        'if the ARV port type is MPC then we need to add an M to the part number
        If (Me.xARV.Value = True And Me.xARVPortType.Value = SSVOutletTypeEnum.MPC) Then
            ' Reached only with the vent on and xARVPortType equal to SSVOutletTypeEnum.MPC
            ' (0). The M joins the -ARV segment directly, with no hyphen.
            Me.xPN.Value += "M"
        End If

        ' Lookup by stream count. Without the vent, weight rises by about 2.22 and volume by about
        ' 0.133 per extra stream. The vent adds exactly 4.25 to weight and 0.133 to volume for the
        ' same count. No case covers 1 stream, so at 1 both fields keep their previous values (0
        ' from the constructor). Example: 4 streams with the vent give 14.22 and 0.832.
        Select Case Me.xStreams.ValueAsType
            ' Smallest row: 5.53 and 0.433 without the vent. With the vent these become 5.53 +
            ' 4.25 = 9.78 and 0.433 + 0.133 = 0.566.
            Case 2
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 5.53
                    Me.xVolume.Value = 0.433
                Else
                    Me.xWeight.Value = 9.78
                    Me.xVolume.Value = 0.566
                End If
            Case 3
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 7.75
                    Me.xVolume.Value = 0.566
                Else
                    Me.xWeight.Value = 12.00
                    Me.xVolume.Value = 0.699
                End If
            Case 4
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 9.97
                    Me.xVolume.Value = 0.699
                Else
                    Me.xWeight.Value = 14.22
                    Me.xVolume.Value = 0.832
                End If
            Case 5
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 12.18
                    Me.xVolume.Value = 0.832
                Else
                    Me.xWeight.Value = 16.43
                    Me.xVolume.Value = 0.965
                End If
            Case 6
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 14.40
                    Me.xVolume.Value = 0.965
                Else
                    Me.xWeight.Value = 18.65
                    Me.xVolume.Value = 1.098
                End If
            Case 7
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 16.62
                    Me.xVolume.Value = 1.096
                Else
                    Me.xWeight.Value = 20.87
                    Me.xVolume.Value = 1.229
                End If
            Case 8
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 18.83
                    Me.xVolume.Value = 1.231
                Else
                    Me.xWeight.Value = 23.08
                    Me.xVolume.Value = 1.364
                End If
            Case 9
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 21.05
                    Me.xVolume.Value = 1.364
                Else
                    Me.xWeight.Value = 25.3
                    Me.xVolume.Value = 1.497
                End If
            ' Largest row, matching the xStreams maximum of 10: 23.27 and 1.497 without the vent,
            ' 27.52 and 1.63 with it.
            Case 10
                If Not Me.xARV.Value Then
                    Me.xWeight.Value = 23.27
                    Me.xVolume.Value = 1.497
                Else
                    Me.xWeight.Value = 27.52
                    Me.xVolume.Value = 1.63
                End If
        End Select

        ' The same value for every configuration. It replaces the constructor default of 1 on the
        ' first change.
        Me.xCv.Value = 0.20
    End Sub
    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

    End Sub

End Class
