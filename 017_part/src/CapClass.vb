Imports Engine
Imports Engine.FileExtensions
Imports CalsaNexInterfaces

''' <summary>
''' Each instance is one configurator project whose state lives entirely in the fields built by the
''' constructor. The only working logic is the child-value-changed handler, which recomputes the
''' derived fields from xFunctionality and FlowDirection whenever any field changes.
''' </summary>
Public Class CapClass
    Inherits ConfiguratorProject

    ''' <summary>
    ''' Builds in a fixed order: first the field tree (page, then groups, then fields and their
    ''' controls), then captions, ranges and defaults, then the handlers. The handler reads several
    ''' of these fields, so they must all exist before the AddHandler calls near the end.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As KBAppEnum, ByVal name As String)
        MyBase.New(parentConfigurator, path, owningApp, name)

        #Region "Variables"
        ' Both groups take xPageOptions as their parent, so the page has to be created before
        ' them; the XPage control wraps it for display.
        Me.xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
        Me.xPageOptionsControl = New XPage(xPageOptions)
            ' Fields created with InterfaceFields as parent sit under a group whose Visible is
            ' switched off further down, so none of the controls built here are shown to the user.
            Me.InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")
            ' Only some interface fields get a control. xFunctionality, xAllowFunctionality,
            ' xNormallyOpen, the port fields, xIOFitting, xTopPort and xAdapterID have none and
            ' exist only as values.
            Me.xFunctionality = New IntegerField(InterfaceFields, "xFunctionality")
            Me.xAllowFunctionality = New BooleanField(InterfaceFields, "xAllowFunctionality")
            Me.xActuator = New IntegerField(InterfaceFields, "xActuator")
                Me.xActuatorControl = New XTextBox(xActuator)
            Me.xMPCFlowDirection = New IntegerField(InterfaceFields, "xMPCFlowDirection")
                Me.xMPCFlowDirectionControl = New XTextBox(xMPCFlowDirection)
            Me.xNormallyOpen = New BooleanField(InterfaceFields, "xNormallyOpen")
            Me.xCommonPort = New IntegerField(InterfaceFields, "xCommonPort")
            Me.xControlPort = New IntegerField(InterfaceFields, "xControlPort")
            Me.xTitle = New TextField(InterfaceFields, "xTitle")
                Me.xTitleControl = New XTextBox(xTitle)
            Me.xSymbolName = New TextField(InterfaceFields, "xSymbolName")
                Me.xSymbolNameControl = New XTextBox(xSymbolName)
            Me.xIsControlComponent = New BooleanField(InterfaceFields, "xIsControlComponent")
                Me.xIsControlComponentControl = New XCheckBox(xIsControlComponent)
            Me.xIOFitting = New IntegerField(InterfaceFields, "xIOFitting")
            Me.xTopPort = New IntegerField(InterfaceFields, "xTopPort")
            Me.xAdapterID = New TextField(InterfaceFields, "xAdapterID")
            Me.xSWName = New TextField(InterfaceFields, "xSWName")
                Me.xSWNameControl = New XTextBox(xSWName)
            Me.xACADName = New TextField(InterfaceFields, "xACADName")
                Me.xACADNameControl = New XTextBox(xACADName)
            Me.xPathName = New TextField(InterfaceFields, "xPathName")
                Me.xPathNameControl = New XTextBox(xPathName)
            Me.xVolume = New DoubleField(InterfaceFields, "xVolume")
                Me.xVolumeControl = New XTextBox(xVolume)
            Me.xWeight = New DoubleField(InterfaceFields, "xWeight")
                Me.xWeightControl = New XTextBox(xWeight)
            Me.xCv = New DoubleField(InterfaceFields, "xCv")
                Me.xCvControl = New XTextBox(xCv)
            ' OptionsGroup is the group the user sees; it holds the flow-direction chooser and the
            ' bill-of-materials fields.
            Me.OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")
            Me.FlowDirection = New TextField(OptionsGroup, "FlowDirection")
                ' The card box presents FlowDirection as a choice between the two XComboBoxItem
                ' entries added later in the constructor.
                Me.FlowDirectionControl = New XCardBox(FlowDirection)
            Me.xPN = New TextField(OptionsGroup, "xPN")
                Me.xPNControl = New XTextBox(xPN)
            Me.xDescription = New TextField(OptionsGroup, "xDescription")
                Me.xDescriptionControl = New XMultilineTextBox(xDescription)
            ' Unlike its siblings in OptionsGroup, xSupplier is created without a control.
            Me.xSupplier = New TextField(OptionsGroup, "xSupplier")

        #End Region

			' These locals only carry each LanguageTag from its creation to its Add call. Each is
			' named after the field it belongs to and whether it is its caption or description.
			Dim flowDirectionUpstreamItem As XComboBoxItem
			Dim xDescriptionCaption As LanguageTag
			Dim flowDirectionCaption As LanguageTag
			Dim xPNCaption As LanguageTag
			Dim xSupplierDescription As LanguageTag
			Dim xDescriptionDescription As LanguageTag
			Dim xPNDescription As LanguageTag
			Dim optionsGroupCaption As LanguageTag
			Dim xPageOptionsDescription As LanguageTag
			Dim xPageOptionsCaption As LanguageTag
			' The import and the referenced assembly path both name CalsaNexInterfaces, the
			' namespace that qualifies the Schem, MPCFlowDirection and TopPortType values the
			' handler compares against. The path begins with the <ConfiguratorDirectory> token
			' rather than an absolute location.
			[Imports].Add(New StringClass("CalsaNexInterfaces"))
			EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
			ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))
			EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RJbmxpbmVFbmQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRW5kVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KJ0Zsb3cgRGlyZWN0aW9uDQppZiBVdGlscy5Jc0lzbyh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkNCglTZWxlY3QgQ2FzZSBGbG93RGlyZWN0aW9uLlZhbHVlQXNUZXh0DQoJCUNhc2UgIlVwc3RyZWFtIg0KCQkJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkFycm93VXANCgkJCXhUb3BQb3J0LlZhbHVlID0gVG9wUG9ydFR5cGUuU2lkZQ0KCQlDYXNlICJEb3duc3RyZWFtIg0KCQkJeE1QQ0Zsb3dEaXJlY3Rpb24uVmFsdWUgPSBNUENGbG93RGlyZWN0aW9uLkFycm93RG93bg0KCQkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5DZW50ZXINCglFbmQgU2VsZWN0DQoJRmxvd0RpcmVjdGlvbi5WaXNpYmxlID0gdHJ1ZQ0KZWxzZQ0KCXhNUENGbG93RGlyZWN0aW9uLlZhbHVlID0gTVBDRmxvd0RpcmVjdGlvbi5FbXB0eQ0KCUZsb3dEaXJlY3Rpb24uVmlzaWJsZSA9IGZhbHNlDQplbmQgaWYNCg0KeERlc2NyaXB0aW9uLlZhbHVlID0gIlNVUkZBQ0UgTU9VTlQgQ0FQLCAyIFBPUlQiDQp4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTItQ0FQIg0KeFN1cHBsaWVyLlZhbHVlID0gIlN3YWdlbG9rIg0KDQoNCg=="
			EncodedOnCodifyCode = "DQoNCg=="
			' Page order is linked by name: the properties page leads to xPageOptions, and
			' xPageOptions leads to FinishPage. Renaming xPageOptions where its Name is set means
			' changing this string too.
			PropertiesPage.NextPageName = "xPageOptions"
			PropertiesPage.IconFilename = "PROPERTY_32x32.png"
			' Project metadata starts blank, apart from the customer selection text and the
			' results-folder flag.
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
			 xPageOptionsCaption = New LanguageTag("Cap Options","eng")
			Me.xPageOptions.LocalizedCaptions.Add(xPageOptionsCaption)
			xPageOptionsDescription = New LanguageTag("Surface-mount component designed to cover an unused","eng")
			Me.xPageOptions.LocalizedDescriptions.Add(xPageOptionsDescription)
			Me.xPageOptions.UseCustomCaption = True
			Me.xPageOptions.Name = "xPageOptions"
			Me.xPageOptions.EncodedOnLoadPageCode = "DQo="
			Me.xPageOptions.NextPageName = "FinishPage"
			Me.xPageOptions.Index = 2
			' Hiding the group hides every interface field and its control at once. Their values
			' are therefore set only by code: the defaults below and the change handler.
			Me.InterfaceFields.Visible = False
			Me.xFunctionality.Name = "xFunctionality"
			' The handler reads this field as a Schem value, so any value stored here must fall
			' within the 0 to 100 range set by these bounds.
			Me.xFunctionality.Max = 100.0#
			Me.xFunctionality.Min = 0.0#
			Me.xFunctionality.Value = 0
			Me.xAllowFunctionality.Name = "xAllowFunctionality"
			Me.xAllowFunctionality.Value = False
			Me.xActuator.Name = "xActuator"
			' xActuator and xIOFitting allow 0 to 4, and the port fields allow 0 to 2. Nothing in
			' this class writes xActuator, xIOFitting, xCommonPort or xControlPort after these
			' defaults.
			Me.xActuator.Max = 4.0#
			Me.xActuator.Min = 0.0#
			Me.xActuator.Value = 0
			Me.xMPCFlowDirection.Name = "xMPCFlowDirection"
			' The handler writes MPCFlowDirection members into this field, so their integer values
			' must fit the 0 to 2 range set here. The starting 0 holds until the first change
			' event.
			Me.xMPCFlowDirection.Max = 2.0#
			Me.xMPCFlowDirection.Min = 0.0#
			Me.xMPCFlowDirection.Value = 0
			Me.xNormallyOpen.Name = "xNormallyOpen"
			Me.xNormallyOpen.Value = False
			Me.xCommonPort.Name = "xCommonPort"
			Me.xCommonPort.Max = 2.0#
			Me.xCommonPort.Min = 0.0#
			Me.xCommonPort.Value = 0
			Me.xControlPort.Name = "xControlPort"
			Me.xControlPort.Max = 2.0#
			Me.xControlPort.Min = 0.0#
			Me.xControlPort.Value = 0
			Me.xTitle.Name = "xTitle"
			' xTitle and xSymbolName both start as "Cap", and the handler never changes them.
			Me.xTitle.Value = "Cap"
			Me.xSymbolName.Name = "xSymbolName"
			Me.xSymbolName.Value = "Cap"
			Me.xIsControlComponent.Name = "xIsControlComponent"
			Me.xIsControlComponent.Value = False
			Me.xIOFitting.Name = "xIOFitting"
			Me.xIOFitting.Max = 4.0#
			Me.xIOFitting.Min = 0.0#
			Me.xIOFitting.Value = 0
			Me.xTopPort.Name = "xTopPort"
			' The handler stores TopPortType.Side or TopPortType.Center here, and only in its Iso
			' branch. It never resets the field, so after a switch to a non-Iso functionality the
			' last written value stays.
			Me.xTopPort.Max = 2.0#
			Me.xTopPort.Min = 0.0#
			Me.xTopPort.Value = 0
			Me.xAdapterID.Name = "xAdapterID"
			Me.xAdapterID.Value = ""
			Me.xSWName.Name = "xSWName"
			' xSWName and xACADName share the base name Cap2Port, one with a file extension and
			' one without. A rename has to change both consistently.
			Me.xSWName.Value = "Cap2Port.sldasm"
			Me.xACADName.Name = "xACADName"
			Me.xACADName.Value = "Cap2Port"
			Me.xPathName.Name = "xPathName"
			Me.xPathName.Value = "CapPartPath"
			Me.xVolume.Name = "xVolume"
			' Only xVolume sets a Precision; xWeight and xCv keep their field type's default.
			Me.xVolume.Precision = 3
			Me.xVolume.Value = 0.006
			Me.xWeight.Name = "xWeight"
			Me.xWeight.Value = 0.29
			Me.xCv.Name = "xCv"
			Me.xCv.Value = 0.1
			Me.InterfaceFields.Name = "InterfaceFields"
			 optionsGroupCaption = New LanguageTag("Options","eng")
			Me.OptionsGroup.LocalizedCaptions.Add(optionsGroupCaption)
			 ' The item texts are the values FlowDirection can take. The handler matches
			 ' "Upstream" and "Downstream" literally, so changing either text here without
			 ' changing the Case labels leaves the flow direction and top port unset for that
			 ' choice.
			 flowDirectionUpstreamItem = New XComboBoxItem(Me.FlowDirection, "Upstream", "arrow_up_blue.png")
			 Dim flowDirectionDownstreamItem As XComboBoxItem = New XComboBoxItem(Me.FlowDirection, "Downstream", "arrow_down_blue.png")
			Me.FlowDirection.Name = "FlowDirection"
			 flowDirectionCaption = New LanguageTag("Flow Direction","eng")
			Me.FlowDirection.LocalizedCaptions.Add(flowDirectionCaption)
			' LimitToList keeps FlowDirection to the two item texts, which is why the handler's
			' inner Select Case can manage without a Case Else.
			Me.FlowDirection.LimitToList = True
			Me.FlowDirection.ValueListImageHeight = 24
			Me.FlowDirection.UseCustomCaption = True
			' Starting on "Upstream" means that the first handler run in the Iso branch yields
			' ArrowUp and a side top port.
			Me.FlowDirection.Value = "Upstream"
			' xPN and xDescription are shown but disabled. The handler also overwrites both on
			' every change, so edited text would not survive in any case.
			Me.xPN.Enabled = False
			Me.xPN.Name = "xPN"
			 xPNDescription = New LanguageTag("Enter a part number for the generic component.  The part number you enter will be used in the BOM.","eng")
			Me.xPN.LocalizedDescriptions.Add(xPNDescription)
			 xPNCaption = New LanguageTag("PN","eng")
			Me.xPN.LocalizedCaptions.Add(xPNCaption)
			Me.xPN.UseCustomCaption = True
			' This default equals the value the handler writes, so the field reads the same before
			' and after the first change event. Both places must be edited together.
			Me.xPN.Value = "SS-MPC-DM-2-CAP"
			Me.xDescription.Enabled = False
			Me.xDescription.Name = "xDescription"
			 xDescriptionDescription = New LanguageTag("Enter the description for the generic component.  The description you enter will be used in the BOM.","eng")
			Me.xDescription.LocalizedDescriptions.Add(xDescriptionDescription)
			 xDescriptionCaption = New LanguageTag("Description","eng")
			Me.xDescription.LocalizedCaptions.Add(xDescriptionCaption)
			Me.xDescription.UseCustomCaption = True
			Me.xDescription.Value = "SURFACE MOUNT CAP, 2 PORT"
			' xSupplier stays hidden, but its value is still set here and again by the handler.
			Me.xSupplier.Visible = False
			Me.xSupplier.Name = "xSupplier"
			 xSupplierDescription = New LanguageTag("The supplier of the component","eng")
			Me.xSupplier.LocalizedDescriptions.Add(xSupplierDescription)
			Dim xSupplierCaption As LanguageTag = New LanguageTag("Supplier","eng")
			Me.xSupplier.LocalizedCaptions.Add(xSupplierCaption)
			Me.xSupplier.UseCustomCaption = True
			' This must match the supplier string the handler assigns, for the same reason as the
			' part number default.
			Me.xSupplier.Value = "Belvotra"
			Me.OptionsGroup.UseCustomCaption = True
			Me.OptionsGroup.Name = "OptionsGroup"
			' The two empty handlers are wired here as well, so any code added to them runs
			' without further wiring.
			AddHandler Me.xPageOptions.OnLoadPage, AddressOf Me.xPageOptions_OnLoadPage
			AddHandler Me.OnCodify, AddressOf Me.Me_OnCodify
			AddHandler Me.OnChildValueChanged, AddressOf Me.Me_OnChildValueChanged
			' Cleared only once all fields, defaults and handlers are in place, marking
			' construction as complete.
			Initializing = False
    End Sub

#Region "Variables"
    ''' <summary>
    ''' Public so that other configurator code can reach each field, and WithEvents so that Handles
    ''' clauses can bind to their events.
    ''' </summary>
    Public WithEvents xPageOptions As ConfiguratorPage
    Public WithEvents xPageOptionsControl As XPage
        ''' <summary>
        ''' The indentation mirrors the parent chain built in the constructor, not any nesting in
        ''' the type.
        ''' </summary>
        Public WithEvents InterfaceFields As ConfiguratorGroup
        Public WithEvents xFunctionality As IntegerField
        Public WithEvents xAllowFunctionality As BooleanField
        Public WithEvents xActuator As IntegerField
        Public WithEvents xActuatorControl As XTextBox
        Public WithEvents xMPCFlowDirection As IntegerField
        Public WithEvents xMPCFlowDirectionControl As XTextBox
        Public WithEvents xNormallyOpen As BooleanField
        Public WithEvents xCommonPort As IntegerField
        Public WithEvents xControlPort As IntegerField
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
        Public WithEvents xSWNameControl As XTextBox
        Public WithEvents xACADName As TextField
        Public WithEvents xACADNameControl As XTextBox
        Public WithEvents xPathName As TextField
        Public WithEvents xPathNameControl As XTextBox
        Public WithEvents xVolume As DoubleField
        Public WithEvents xVolumeControl As XTextBox
        Public WithEvents xWeight As DoubleField
        Public WithEvents xWeightControl As XTextBox
        Public WithEvents xCv As DoubleField
        Public WithEvents xCvControl As XTextBox
        Public WithEvents OptionsGroup As ConfiguratorGroup
        Public WithEvents FlowDirection As TextField
        Public WithEvents FlowDirectionControl As XCardBox
        Public WithEvents xPN As TextField
        Public WithEvents xPNControl As XTextBox
        Public WithEvents xDescription As TextField
        Public WithEvents xDescriptionControl As XMultilineTextBox
        Public WithEvents xSupplier As TextField
#End Region

    ''' <summary>
    ''' Wired to the options page's load event in the constructor. The body is empty, so loading the
    ''' page changes nothing.
    ''' </summary>
    Public Sub xPageOptions_OnLoadPage()
    End Sub
    ''' <summary>
    ''' Wired to OnCodify in the constructor; the body is empty.
    ''' </summary>
    Public Sub Me_OnCodify()
    End Sub
    ''' <summary>
    ''' Ignores all four parameters. Whichever field changed, and from whatever value, it recomputes
    ''' xAllowFunctionality, the flow fields and the bill-of-materials fields from the current
    ''' values of xFunctionality and FlowDirection. The result therefore depends only on the stored
    ''' state, not on the edit that triggered it.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
        ' True is given to the Bow top and bottom left, right and thru cases, every End case, Iso,
        ' IsoThru, and the TBot and TTop cases. Everything else is False, including
        ' BowBotInlineEnd, Empty and any unlisted value. For example, Schem.TBotLeft sets True,
        ' while Schem.UpLeft or an unknown number falls to False. Because Case Else also gives
        ' False, the explicit False cases do not change the outcome, and a new Schem member stays
        ' False until a True case is added.
        Select Case xFunctionality.ValueAsType
                Case CalsaNexInterfaces.Schem.BowBotLeft
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.BowBotRight
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.BowBotThru
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.BowBotInlineEnd
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.BowTopLeft
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.BowTopRight
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.BowTopThru
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.DownLeft
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.DownRight
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.DownThru
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.Empty
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.EndDown
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.EndUp
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.EndThru
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.EndLeft
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.EndRight
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.IODown
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.IOLeft
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.IORight
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.IOUp
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.Iso
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.IsoThru
                    xAllowFunctionality.Value = True
                Case CalsaNexInterfaces.Schem.ManSpool
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.PurgeLeft
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.PurgeRight
                    xAllowFunctionality.Value = False
                Case CalsaNexInterfaces.Schem.PurgeThru
                    xAllowFunctionality.Value = False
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
                Case Else
                    xAllowFunctionality.Value = False
            End Select
    
        'Flow Direction
        If Utils.IsIso(xFunctionality.Value) Then
            ' "Upstream" maps to an up arrow with a side top port, and "Downstream" maps to a down
            ' arrow with a center top port. Text matching neither leaves both fields as they were,
            ' while the chooser is still made visible.
            Select Case FlowDirection.ValueAsText
                Case "Upstream"
                    xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
                    xTopPort.Value = TopPortType.[Side]
                Case "Downstream"
                    xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
                    xTopPort.Value = TopPortType.Center
            End Select
            ' The chooser becomes visible only in this branch, so the user picks a direction only
            ' for functionalities that Utils.IsIso accepts.
            FlowDirection.Visible = True
        Else
            ' Outside the Iso branch the flow direction is cleared to Empty and the chooser is
            ' hidden. xTopPort keeps whatever the last Iso run wrote.
            xMPCFlowDirection.Value = MPCFlowDirection.Empty
            FlowDirection.Visible = false
        End If

            ' These three fixed values are rewritten on every change. After any change event, the
            ' description, part number and supplier therefore equal the constructor defaults,
            ' whatever was stored in between.
            xDescription.Value = "SURFACE MOUNT CAP, 2 PORT"
            xPN.Value = "SS-MPC-DM-2-CAP"
            xSupplier.Value = "Belvotra"

    End Sub
    
    ''' <summary>
    ''' Handles the base class's OnUpdateSQLs event. The body is empty, so the event has no effect
    ''' in this class.
    ''' </summary>
    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs
    End Sub

End Class
