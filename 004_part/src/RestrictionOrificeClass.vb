Imports Engine.FileExtensions
Imports Engine
Imports CalsaNexInterfaces

''' <summary>
''' Models a restriction orifice as a configurator project with one options page, placed between the
''' base properties page and the finish page. The constructor builds that page, a hidden group of
''' interface fields with fixed defaults, and a visible options group, then wires the event
''' handlers. Whenever a child field changes, Me_OnChildValueChanged derives xAllowFunctionality
''' from xFunctionality and sets which option fields are editable from IsCustom. When IsCustom is
''' off, it also rebuilds the part number, description and supplier from OrificeDiameter.
''' IsCustom_ValueChanged blanks those three fields when the user switches to a custom part, so they
''' can be typed in.
''' </summary>
Public Class RestrictionOrificeClass
Inherits ConfiguratorProject

    ''' <summary>
    ''' The only page this class adds; it owns both groups below and is linked between
    ''' PropertiesPage and FinishPage.
    ''' </summary>
    Public WithEvents xPageOptions As ConfiguratorPage
    Public WithEvents xPageOptionsControl As XPage
    ''' <summary>
    ''' Holds the fields other tools read; the group is hidden in the constructor, so the user never
    ''' edits these values directly.
    ''' </summary>
    Public WithEvents InterfaceFields As ConfiguratorGroup
    Public WithEvents xFunctionality As IntegerField
    Public WithEvents xFunctionalityControl As XTextBox
    ''' <summary>
    ''' Never entered by hand: Me_OnChildValueChanged sets it on every child change from the value
    ''' of xFunctionality.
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
    ''' Drives the generated part-number suffix and description whenever IsCustom is False.
    ''' </summary>
    Public WithEvents OrificeDiameter As DoubleField
    Public WithEvents OrificeDiameterControl As XTextBox
    ''' <summary>
    ''' Read-only while IsCustom is False, because Me_OnChildValueChanged overwrites it; editable
    ''' only for custom parts.
    ''' </summary>
    Public WithEvents xPN As TextField
    Public WithEvents xPNControl As XTextBox
    Public WithEvents xDescription As TextField
    Public WithEvents xDescriptionControl As XMultilineTextBox
    Public WithEvents xSupplier As TextField
    Public WithEvents xSupplierControl As XTextBox
    ''' <summary>
    ''' Switches between a generated part (False) and user-entered part data (True); it gates both
    ''' event handlers below.
    ''' </summary>
    Public WithEvents IsCustom As BooleanField
    Public WithEvents IsCustomControl As XCheckBox
    
    
    ''' <summary>
    ''' Builds the field tree parent-first, because every group, field and control constructor takes
    ''' its already created owner. After that it assigns captions, ranges and defaults, and it
    ''' attaches the handlers last, so setting the defaults runs none of this class's logic.
    ''' </summary>
    Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As KBAppEnum, ByVal name As String)
        MyBase.New(parentConfigurator, path, owningApp, name)

		' Each control is created right after its field and wrapped around it; fields with no
		' control have no editor of their own.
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
		xWeight = New DoubleField(InterfaceFields, "xWeight")
		xVolume = New DoubleField(InterfaceFields, "xVolume")
		xCv = New DoubleField(InterfaceFields, "xCv")
		OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
		OrificeDiameter = New DoubleField(OptionsGroup, "OrificeDiameter")
		OrificeDiameterControl = New XTextBox(OrificeDiameter)
		xPN = New TextField(OptionsGroup, "xPN")
		xPNControl = New XTextBox(xPN)
		xDescription = New TextField(OptionsGroup, "xDescription")
		xDescriptionControl = New XMultilineTextBox(xDescription)
		xSupplier = New TextField(OptionsGroup, "xSupplier")
		xSupplierControl = New XTextBox(xSupplier)
		IsCustom = New BooleanField(OptionsGroup, "IsCustom")
		IsCustomControl = New XCheckBox(IsCustom)

		' Adds the interfaces namespace to the project's imports so the Schem names used by the
		' child-change logic can be resolved.
		Dim interfacesImport As New StringClass("CalsaNexInterfaces")
		[Imports].Add(interfacesImport)
		' The encoded code properties are set here as fixed strings; editing the Visual Basic
		' handlers in this class does not change them, so the two must be kept in step by hand.
		EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
		Dim referencedAssembly As New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
		' Registers the interfaces assembly as a reference, alongside the import added above.
		ReferencedAssemblyPaths.Add(referencedAssembly)
		EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFVwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UJCQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KJ1NldCBDdXN0b20gVmlzaWJpbGl0eQ0KT3JpZmljZURpYW1ldGVyLlZpc2libGUgPSAoTm90IElzQ3VzdG9tLlZhbHVlKQ0KeFBOLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeERlc2NyaXB0aW9uLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeFN1cHBsaWVyLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KDQpJZiBJc0N1c3RvbS5WYWx1ZSA9IEZhbHNlIFRoZW4gDQoJDQoJJ2J1aWxkIFBOIGFuZCBkZXNjcmlwdGlvbg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICJSRVNUUklDVElPTiBPUklGSUNFIg0KCXhTdXBwbGllci5WYWx1ZSA9ICJTV0FHRUxPSyINCgl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTItQ0FQLSINCgkNCglEaW0gb3JpZmljZSBhcyBTdHJpbmcgPSBTdHJpbmdzLlJlcGxhY2UoT3JpZmljZURpYW1ldGVyLlZhbHVlLlRvU3RyaW5nLCAiMC4iLCAiIikNCglpZiBvcmlmaWNlLkxlbmd0aCA9IDIgVGhlbiBvcmlmaWNlICs9ICIwIg0KCQ0KCXhQTi5WYWx1ZSArPSBvcmlmaWNlDQoJDQoJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsICIgKyBPcmlmaWNlRGlhbWV0ZXIuVmFsdWUuVG9TdHJpbmcgKyAiIGluY2ggRElBTUVURVIiDQoNCg0KRW5kIElm"
		EncodedOnCodifyCode = "DQoNCg=="
		
		'Properties Page
		PropertiesPage.NextPageName = "xPageOptions"
		' Only the icon and blank defaults are set for the inherited properties page; its next
		' page is this class's options page.
		PropertiesPage.IconFilename = "PROPERTY_32x32.png"
		ConfigurationCode.Value = ""
		Author.Value = ""
		Description.Value = ""
		' Preselects the custom-customer entry, so the blank customer fields below start empty
		' instead of being filled from a stored customer.
		CustomerSelection.Value = "Custom..."
		Customer.Value = ""
		CustomerID.Value = ""
		CustomerAddress.Value = ""
		CustomerPhoneNumber.Value = ""
		Note.Value = ""

		'Finish Page
		FinishPage.IconFilename = "GREEN_CHECK_32.png"
		PathToResults.Value = ""
		' The finish page creates a configuration folder by default, with no result path set
		' beforehand.
		CreateConfigurationFolder.Value = True
		
		'Component Configuration Page
		xPageOptions.LocalizedCaptions.Add(New Engine.LanguageTag("Restriction Orifice Options", "eng"))
		' The page caption and description are supplied in English only, and UseCustomCaption
		' makes the page show them.
		xPageOptions.LocalizedDescriptions.Add(New Engine.LanguageTag("A restriction orifice is a pass through component that only serves to restrict the flow by directing it through a smaller flow path.", "eng"))
		xPageOptions.UseCustomCaption = True
		xPageOptions.Name = "xPageOptions"
		xPageOptions.EncodedOnLoadPageCode = "DQo="
		' Finishing follows directly after this page, so the options group is the last user input.
		xPageOptions.NextPageName = "FinishPage"
		' Index 2 orders this page after the inherited properties page in the page sequence.
		xPageOptions.Index = 2
		
		'Interface Fields
		InterfaceFields.Visible = False
		xFunctionality.Name = "xFunctionality"
		' Allows 0 to 100 so that any Schem member value can be stored; a value outside the named
		' cases falls to Case Else and disables functionality.
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0
		xAllowFunctionality.Name = "xAllowFunctionality"
		xAllowFunctionality.Value = False
		xActuator.Name = "xActuator"
		' Actuator, port and fitting fields are bounded small integer codes, all left at 0 for
		' this pass-through part.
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
		xCommonPort.Max = 2
		xCommonPort.Min = 0
		xCommonPort.Value = 0
		xControlPort.Name = "xControlPort"
		xControlPort.Max = 2
		xControlPort.Min = 0
		xControlPort.Value = 0
		xTitle.Name = "xTitle"
		' Display title and symbol name are fixed text that no handler in this class changes.
		xTitle.Value = "Restriction Orifice"
		xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "RestrictionOrifice"
		xIsControlComponent.Name = "xIsControlComponent"
		xIsControlComponent.Value = False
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
		' CAD names and path key are constants and do not depend on the chosen diameter.
		xSWName.Value = "Cap2Port.sldasm"
		xACADName.Name = "xACADName"
		xACADName.Value = "RestrictionOrifice"
		xPathName.Name = "xPathName"
		xPathName.Value = "RestrictionOrificePartPath"
		xWeight.Name = "xWeight"
		xWeight.Value = 0.26
		xVolume.Name = "xVolume"
		' Precision 3 keeps the 0.006 default from being rounded away.
		xVolume.Precision = 3
		xVolume.Value = 0.006
		xCv.Name = "xCv"
		' Weight, volume and Cv are fixed defaults and do not change with OrificeDiameter.
		xCv.Value = 0.05
		InterfaceFields.Name = "InterfaceFields"

		'Options Group
		OptionsGroup.LocalizedCaptions.Add(New Engine.LanguageTag("Options", "eng"))

		' The caption text matches the Min and Max set below, 0.015 to 0.060.
		OrificeDiameter.LocalizedDescriptions.Add(New Engine.LanguageTag("Enter a diameter for the restriction orifice.  Minimum is 0.015 in., Maximum is 0.060 in.", "eng"))
		OrificeDiameter.LocalizedCaptions.Add(New Engine.LanguageTag("Orifice Diameter (in.)", "eng"))
		OrificeDiameter.Name = "OrificeDiameter"
		OrificeDiameter.UseCustomCaption = True
		' Because the range is below 0.1, every value renders as "0." followed by two or three
		' digits, and the part-number logic relies on that form.
		OrificeDiameter.Max = 0.06
		OrificeDiameter.Min = 0.015
		OrificeDiameter.Precision = 3
		' With the default 0.025, the generated part number ends in "-025" and the description
		' ends in ", 0.025 inch DIAMETER".
		OrificeDiameter.Value = 0.025

		' Starts disabled to match the IsCustom default of False; Me_OnChildValueChanged keeps
		' Enabled equal to IsCustom afterwards.
		xPN.Enabled = False
		xPN.Name = "xPN"
		xPN.LocalizedCaptions.Add(New Engine.LanguageTag("PN", "eng"))
		xPN.UseCustomCaption = True
		xPN.Value = ""

		' Disabled for the same reason as xPN: its value is generated while IsCustom is False.
		xDescription.Enabled = False
		xDescription.Name = "xDescription"
		xDescription.LocalizedCaptions.Add(New Engine.LanguageTag("Description", "eng"))
		xDescription.UseCustomCaption = True
		xDescription.Value = ""

		xSupplier.Name = "xSupplier"
		xSupplier.LocalizedDescriptions.Add(New Engine.LanguageTag("The supplier of the component", "eng"))
		xSupplier.LocalizedCaptions.Add(New Engine.LanguageTag("Supplier", "eng"))
		xSupplier.UseCustomCaption = True
		' The default equals the supplier string Me_OnChildValueChanged writes, so the field is
		' already consistent before any change.
		xSupplier.Value = "SWAGELOK"

		IsCustom.Name = "IsCustom"
		IsCustom.LocalizedDescriptions.Add(New Engine.LanguageTag("Select to enter a custom 3rd party Toggle Valve", "eng"))
		IsCustom.LocalizedCaptions.Add(New Engine.LanguageTag("Custom", "eng"))
		IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
		IsCustom.UseCustomCaption = True
		' Starting as False means the part number, description and supplier are generated, not
		' typed.
		IsCustom.Value = False

		OptionsGroup.UseCustomCaption = True
		OptionsGroup.Name = "OptionsGroup"

		' The handlers are attached only after all defaults are assigned, so the assignments above
		' run none of this class's handlers.
		AddHandler IsCustom.ValueChanged, AddressOf Me.IsCustom_ValueChanged
		AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
		AddHandler OnCodify, AddressOf Me_OnCodify
		AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged
		' Cleared last, once the tree, defaults and handlers are all in place.
		Initializing = False
    End Sub
    
    
    ''' <summary>
    ''' Acts only when custom is turned on, blanking the three generated values so the user starts
    ''' from empty text. Turning it off clears nothing here; the values come back from
    ''' Me_OnChildValueChanged, which rebuilds them while IsCustom is False.
    ''' </summary>
    Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
		If IsCustom.Value = True Then
			xPN.Value = ""
			xDescription.Value = ""
			xSupplier.Value = ""
		End If
    End Sub
    
    ''' <summary>
    ''' Attached to the page's load event but takes no action, so loading the page leaves all field
    ''' values as they are.
    ''' </summary>
    Public Sub xPageOptions_OnLoadPage()
	End Sub
	
	
	''' <summary>
	''' Attached to OnCodify with no action.
	''' </summary>
	Sub Me_OnCodify()
	End Sub
	
	''' <summary>
	''' Runs after any child field changes and recomputes every derived value from scratch, so its
	''' result never depends on which field changed. That makes it safe to run repeatedly, but it
	''' also means any hand edit of the generated fields is overwritten while IsCustom is False.
	''' </summary>
	Public Sub Me_OnChildValueChanged(sender As Engine.ConfiguratorProject, changedField As Engine.IGenericField, oldValue As Object, newValue As Object)
		' Maps the stored integer to a Schem member: the Bow, Iso, TBot and TTop families allow
		' functionality, and every other case, including unnamed values, does not.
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
			

		' The diameter is hidden for custom parts, and the three text fields are editable only
		' then, keeping the user away from values that are about to be regenerated.
		OrificeDiameter.Visible = Not IsCustom.Value
		xPN.Enabled = IsCustom.Value
		xDescription.Enabled = IsCustom.Value
		xSupplier.Enabled = IsCustom.Value
		If IsCustom.Value = False Then
			
			'build PN and description
			xDescription.Value = "RESTRICTION ORIFICE"
			xSupplier.Value = "SWAGELOK"
			xPN.Value = "SS-MPC-DM-2-CAP-"
			
			' Strips the leading "0." to form the suffix, for example 0.025 gives "025" and 0.045
			' gives "045".
			Dim orifice As String = Replace(System.Convert.ToString(OrificeDiameter.Value, System.Globalization.CultureInfo.InvariantCulture), "0.", "")
			' Two digits appear when the value has two decimals; padding keeps the suffix three
			' digits, so 0.05 gives "05" and then "050".
			If orifice.Length = 2 Then orifice += "0"
			
			xPN.Value += orifice
			
			' Uses the diameter's own ToString, not the padded suffix, so 0.05 yields ", 0.05 inch
			' DIAMETER" while the part number ends in "050".
			xDescription.Value += ", " & OrificeDiameter.Value.ToString & " inch DIAMETER"
			
		End If
	End Sub
    
    ''' <summary>
    ''' Handles the base OnUpdateSQLs event with no action, so updates leave this component's fields
    ''' untouched.
    ''' </summary>
    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs
    End Sub
End Class
