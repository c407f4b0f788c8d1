Option Explicit On

Imports Engine
Imports CalsaNexInterfaces

''' <summary>
''' Configurator project for a pressure regulator. The constructor builds one options page that
''' holds a hidden group of interface fields and a visible group of user options. The child-changed
''' handler keeps the interface fields, the flow-direction choices and the generated part number and
''' description in step with what the user picks.
''' </summary>
Public Class PressureRegulatorClass
	Inherits Engine.ConfiguratorProject

#Region "Configurator Code"

#Region "Fields"

	'Pages
	Public WithEvents xPageOptions As ConfiguratorPage
	''' <summary>
	''' Most fields below come as a value object plus the control that shows it. Both are created
	''' together in the constructor, and each control is built from its field.
	''' </summary>
	Public WithEvents xPageOptionsControl As XPage

	'Groups
	Public WithEvents InterfaceFieldsGroup As ConfiguratorGroup

	'Fields
	Public WithEvents xFunctionality As IntegerField
	''' <summary>
	''' These interface fields sit in a group that the constructor hides, so their controls exist
	''' but are never shown. The handler reads xFunctionality and writes xAllowFunctionality,
	''' xMPCFlowDirection and xTopPort.
	''' </summary>
	Public WithEvents xFunctionalityControl As XTextBox
	Public WithEvents xAllowFunctionality As BooleanField
	Public WithEvents xAllowFunctionalityControl As XCheckBox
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
	''' <summary>
	''' From here down, the interface fields have no control at all and only hold values: names,
	''' flags, fitting codes, weight, volume and Cv.
	''' </summary>
	Public WithEvents xAdapterID As TextField
	Public WithEvents xIsControlComponent As BooleanField
	Public WithEvents xIOFitting As IntegerField
	''' <summary>
	''' Holds a TopPortType value written by the flow-direction step of the child-changed handler.
	''' </summary>
	Public WithEvents xTopPort As IntegerField
	Public WithEvents xSWName As TextField
	Public WithEvents xACADName As TextField
	Public WithEvents xPathName As TextField
	Public WithEvents xWeight As DoubleField
	Public WithEvents xVolume As DoubleField
	''' <summary>
	''' Set once to 0.06 in the constructor. No handler in this class writes it, so it does not
	''' follow the FlowCoefficient choice.
	''' </summary>
	Public WithEvents xCv As DoubleField

	''' <summary>
	''' Visible group with the user's choices. Its text fields are matched by exact string in the
	''' child-changed handler, so their item texts and the Case strings must change together.
	''' </summary>
	Public WithEvents OptionsGroup As ConfiguratorGroup
	Public WithEvents FlowDirection As TextField
	''' <summary>
	''' Flow direction is shown as a card box with two items. Their texts, Upstream and Downstream,
	''' are also looked up by name in the handler.
	''' </summary>
	Public WithEvents FlowDirectionControl As XCardBox
	Public WithEvents PressureControlRange As TextField
	Public WithEvents PressureControlRangeControl As XComboBox
	Public WithEvents MaximumInletPressure As TextField
	Public WithEvents MaximumInletPressureControl As XComboBox
	Public WithEvents SealMaterial As TextField
	Public WithEvents SealMaterialControl As XComboBox
	Public WithEvents FlowCoefficient As TextField
	Public WithEvents FlowCoefficientControl As XComboBox
	''' <summary>
	''' Part number, description and supplier are read-only outputs while IsCustom is false. They
	''' become editable input while it is true.
	''' </summary>
	Public WithEvents xPN As TextField
	Public WithEvents xPNControl As XTextBox
	Public WithEvents xDescription As TextField
	Public WithEvents xDescriptionControl As XMultilineTextBox
	Public WithEvents xSupplier As TextField
	Public WithEvents xSupplierControl As XTextBox
	''' <summary>
	''' Switches between a generated part and a third-party part that the user types in.
	''' </summary>
	Public WithEvents IsCustom As BooleanField
	Public WithEvents IsCustomControl As XCheckBox

#End Region

	''' <summary>
	''' Works in three stages. First it creates every page, group, field and control. Then it sets
	''' names, limits, list items and defaults. The event handlers are attached last, so no value
	''' set during setup reaches these handlers.
	''' </summary>
	Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
		MyBase.New(parentConfigurator, path, owningApp, name)

		'We ' re adding new controls just to avoid "I don't have the right number of controls" errors.
		Me.xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
		' The page control wraps the page, and both groups below are children of this one page.
		Me.xPageOptionsControl = New XPage(Me.xPageOptions)
		Me.InterfaceFieldsGroup = New ConfiguratorGroup(Me.xPageOptions, "InterfaceFieldsGroup")

		' Each field is attached to InterfaceFieldsGroup by passing the group to its constructor.
		' Only some of them also get a control.
		Me.xFunctionality = New IntegerField(Me.InterfaceFieldsGroup, "xFunctionality")
		Me.xFunctionalityControl = New XTextBox(Me.xFunctionality)
		Me.xAllowFunctionality = New BooleanField(Me.InterfaceFieldsGroup, "xAllowFunctionality")
		Me.xAllowFunctionalityControl = New XCheckBox(Me.xAllowFunctionality)
		Me.xActuator = New IntegerField(Me.InterfaceFieldsGroup, "xActuator")
		Me.xActuatorControl = New XTextBox(Me.xActuator)
		Me.xMPCFlowDirection = New IntegerField(Me.InterfaceFieldsGroup, "xMPCFlowDirection")
		Me.xMPCFlowDirectionControl = New XTextBox(Me.xMPCFlowDirection)
		Me.xNormallyOpen = New BooleanField(Me.InterfaceFieldsGroup, "xNormallyOpen")
		Me.xNormallyOpenControl = New XCheckBox(Me.xNormallyOpen)
		Me.xCommonPort = New IntegerField(Me.InterfaceFieldsGroup, "xCommonPort")
		Me.xCommonPortControl = New XTextBox(Me.xCommonPort)
		Me.xControlPort = New IntegerField(Me.InterfaceFieldsGroup, "xControlPort")
		Me.xControlPortControl = New XTextBox(Me.xControlPort)
		Me.xTitle = New TextField(Me.InterfaceFieldsGroup, "xTitle")
		Me.xTitleControl = New XTextBox(Me.xTitle)
		Me.xSymbolName = New TextField(Me.InterfaceFieldsGroup, "xSymbolName")
		Me.xSymbolNameControl = New XTextBox(Me.xSymbolName)
		Me.xAdapterID = New TextField(Me.InterfaceFieldsGroup, "xAdapterID")
		Me.xIsControlComponent = New BooleanField(Me.InterfaceFieldsGroup, "xIsControlComponent")
		Me.xIOFitting = New IntegerField(Me.InterfaceFieldsGroup, "xIOFitting")
		Me.xTopPort = New IntegerField(Me.InterfaceFieldsGroup, "xTopPort")
		Me.xSWName = New TextField(Me.InterfaceFieldsGroup, "xSWName")
		Me.xACADName = New TextField(Me.InterfaceFieldsGroup, "xACADName")
		Me.xPathName = New TextField(Me.InterfaceFieldsGroup, "xPathName")
		Me.xWeight = New DoubleField(Me.InterfaceFieldsGroup, "xWeight")
		Me.xVolume = New DoubleField(Me.InterfaceFieldsGroup, "xVolume")
		Me.xCv = New DoubleField(Me.InterfaceFieldsGroup, "xCv")

		' Second group on the same page. Every option field and output field below is parented to
		' it, which is what makes them visible while the interface group stays hidden.
		Me.OptionsGroup = New ConfiguratorGroup(Me.xPageOptions, "OptionsGroup")
		Me.FlowDirection = New TextField(Me.OptionsGroup, "FlowDirection")
		Me.FlowDirectionControl = New XCardBox(Me.FlowDirection)
		Me.PressureControlRange = New TextField(Me.OptionsGroup, "PressureControlRange")
		Me.PressureControlRangeControl = New XComboBox(Me.PressureControlRange)
		Me.MaximumInletPressure = New TextField(Me.OptionsGroup, "MaximumInletPressure")
		Me.MaximumInletPressureControl = New XComboBox(Me.MaximumInletPressure)
		Me.SealMaterial = New TextField(Me.OptionsGroup, "SealMaterial")
		Me.SealMaterialControl = New XComboBox(Me.SealMaterial)
		Me.FlowCoefficient = New TextField(Me.OptionsGroup, "FlowCoefficient")
		Me.FlowCoefficientControl = New XComboBox(Me.FlowCoefficient)
		Me.xPN = New TextField(Me.OptionsGroup, "xPN")
		Me.xPNControl = New XTextBox(Me.xPN)
		Me.xDescription = New TextField(Me.OptionsGroup, "xDescription")
		Me.xDescriptionControl = New XMultilineTextBox(Me.xDescription)
		Me.xSupplier = New TextField(Me.OptionsGroup, "xSupplier")
		Me.xSupplierControl = New XTextBox(Me.xSupplier)
		Me.IsCustom = New BooleanField(Me.OptionsGroup, "IsCustom")
		Me.IsCustomControl = New XCheckBox(Me.IsCustom)

		' Registers the interfaces namespace with the base project. The assembly path is added
		' just after. Both hold the types, such as MPCFlowDirection and TopPortType, that the
		' handler below uses.
		Me.[Imports].Add(New StringClass("CalsaNexInterfaces"))
		' Kept by the base project as an encoded string, like the other Encoded properties set
		' here. No code in this class reads these strings back.
		Me.EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
		Me.ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))
		Me.EncodedOnChildValueChangedCode = "J1NldCBBbGxvd0Z1bmN0aW9uYWxpdHkgbm93IHRoYXQgRnVuY3Rpb25hbGl0eSBoYXMgYmVlbiBzZXQNClNlbGVjdCBDYXNlIHhGdW5jdGlvbmFsaXR5LlZhbHVlQXNUeXBlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93Qm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd1RvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkRvd25MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbXB0eQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZERvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbmRVcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlCQkNCglDYXNlIFNjaGVtLkVuZExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlCQkNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9Eb3duDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9SaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklPVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Jc28NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLklzb1RocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLk1hblNwb29sDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VMZWZ0ICAnMy1wb3J0IGlzIGluIHRoZSBjYXRhbG9ndWUsIGJ1dCBhY2NvcmRpbmcgdG8gQnJhbmRvbiBuZXZlciB1c2VkDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VSaWdodCAgJzMtcG9ydCBpcyBpbiB0aGUgY2F0YWxvZ3VlLCBidXQgYWNjb3JkaW5nIHRvIEJyYW5kb24gbmV2ZXIgdXNlZA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlB1cmdlVGhydSAgJzMtcG9ydCBpcyBpbiB0aGUgY2F0YWxvZ3VlLCBidXQgYWNjb3JkaW5nIHRvIEJyYW5kb24gbmV2ZXIgdXNlZA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlNwb29sDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVEJvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRocmVlV2F5TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJlZVdheVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJ1TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVFRvcExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlVwTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5VcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBFbHNlDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KRW5kIFNlbGVjdA0KDQonU2V0IEN1c3RvbSBWaXNpYmlsaXR5DQpQcmVzc3VyZUNvbnRyb2xSYW5nZS5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQpNYXhpbXVtSW5sZXRQcmVzc3VyZS5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQpTZWFsTWF0ZXJpYWwuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KRkxvd0NvZWZmaWNpZW50LlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNCnhQTi5FbmFibGVkID0gSXNDdXN0b20uVmFsdWUNCnhEZXNjcmlwdGlvbi5FbmFibGVkID0gSXNDdXN0b20uVmFsdWUNCnhTdXBwbGllci5FbmFibGVkID0gSXNDdXN0b20uVmFsdWUNCg0KDQonYmVjYXVzZSBGaWx0ZXIgaXMgZGlyZWN0aW9uYWwsIHdlIG11c3QgbWFrZSBzdXJlIHRoZSBkaXJlY3Rpb24gd29ya3Mgd2l0aCB0aGUgZnVuY3Rpb25hbGl0eQ0KaWYgVXRpbHMuSXNUQm90KHhGdW5jdGlvbmFsaXR5LlZhbHVlKSBvciBVdGlscy5Jc0Jvd0JvdCh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgVGhlbg0KCUZsb3dEaXJlY3Rpb24uVmFsdWUgPSAiVXBzdHJlYW0iDQoJDQoJRmxvd0RpcmVjdGlvbi5HZXRWYWx1ZUxpc3RJdGVtKCJVcHN0cmVhbSIpLklzRW5hYmxlZCA9IFRydWUNCglGbG93RGlyZWN0aW9uLkdldFZhbHVlTGlzdEl0ZW0oIkRvd25zdHJlYW0iKS5Jc0VuYWJsZWQgPSBGYWxzZQ0KDQpFbHNlSWYgVXRpbHMuSXNUVG9wKHhGdW5jdGlvbmFsaXR5LlZhbHVlKSBvciBVdGlscy5Jc0Jvd1RvcCh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgVGhlbg0KCUZsb3dEaXJlY3Rpb24uVmFsdWUgPSAiRG93bnN0cmVhbSINCg0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiVXBzdHJlYW0iKS5Jc0VuYWJsZWQgPSBGYWxzZQ0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiRG93bnN0cmVhbSIpLklzRW5hYmxlZCA9IFRydWUNCgkNCkVsc2UNCglGbG93RGlyZWN0aW9uLkdldFZhbHVlTGlzdEl0ZW0oIlVwc3RyZWFtIikuSXNFbmFibGVkID0gVHJ1ZQ0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiRG93bnN0cmVhbSIpLklzRW5hYmxlZCA9IFRydWUNCkVuZCBJZg0KDQoNCidzZXQgdGhlIGludGVyZmFjZSBmbG93IGRpcmVjdGlvbg0KU2VsZWN0IENhc2UgTWUuRmxvd0RpcmVjdGlvbi5WYWx1ZUFzVHlwZQ0KCUNhc2UgIlVwc3RyZWFtIg0KCQlNZS54TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dVcA0KCQkncmVndWxhdG9ycyBhcmUgYWx3YXlzIGNlbnRlciBpbi1zaWRlIG91dA0KCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLlNpZGUNCglDYXNlICJEb3duc3RyZWFtIg0KCQlNZS54TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dEb3duDQoJCSdyZWd1bGF0b3JzIGFyZSBhbHdheXMgY2VudGVyIGluLXNpZGUgb3V0DQoJCXhUb3BQb3J0LlZhbHVlID0gVG9wUG9ydFR5cGUuQ2VudGVyDQpFbmQgU2VsZWN0DQoNCg0KDQpJZiBJc0N1c3RvbS5WYWx1ZSA9IEZhbHNlIFRoZW4gDQoNCgknZGV0ZXJtaW5lIFBOICYgRGVzY3JpdHBpb24NCgl4RGVzY3JpcHRpb24uVmFsdWUgPSAiUFJFU1NVUkUgUkVHVUxBVE9SLCBLQ1AgU0VSSUVTIg0KCXhQTi5WYWx1ZSA9ICJLQ1AiDQoJeFN1cHBsaWVyLlZhbHVlID0gIlNXQUdFTE9LIg0KCQ0KCSc0IEJPRFkgTUFURVJJQUwNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCXhQTi5WYWx1ZSArPSAiMSIgICczMTYgU1MNCgl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMzE2IFNTIg0KCQ0KCQ0KCSc1IFBSRVNTVVJFIENPTlRST0wgUkFOR0UNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCVNlbGVjdCBDYXNlIFByZXNzdXJlQ29udHJvbFJhbmdlLlZhbHVlQXNUeXBlDQoJCUNhc2UgIjAgdG8gMTAgcHNpZyAoMCB0byAwLjY4IGJhcikiDQoJCQl4UE4uVmFsdWUgKz0gIkMiDQoJCQkNCgkJQ2FzZSAiMCB0byAyNSBwc2lnICgwIHRvIDEuNyBiYXIpIg0KCQkJeFBOLlZhbHVlICs9ICJEIg0KCQkNCgkJQ2FzZSAiMCB0byA1MCBwc2lnICgwIHRvIDMuNCBiYXIpIg0KCQkJeFBOLlZhbHVlICs9ICJFIg0KCQkNCgkJQ2FzZSAiMCB0byAxMDAgcHNpZyAoMCB0byA2LjggYmFyKSINCgkJCXhQTi5WYWx1ZSArPSAiRiINCgkJDQoJCUNhc2UgIjAgdG8gMjUwIHBzaWcgKDAgdG8gMTcuMiBiYXIpIg0KCQkJeFBOLlZhbHVlICs9ICJHIg0KCQkNCgkJQ2FzZSAiMCB0byA1MDAgcHNpZyAoMCB0byAzNC40IGJhcikiDQoJCQl4UE4uVmFsdWUgKz0gIkoiDQoJCQ0KCQlDYXNlICIwIHRvIDEwMDAgcHNpZyAoMCB0byA2OC45IGJhcikiDQoJCQl4UE4uVmFsdWUgKz0gIkwiDQoJCQkNCgkJQ2FzZSBFbHNlDQoJCQltc2dib3goIlVucmVjb2duaXplZCBSYW5nZTogIiArIFByZXNzdXJlQ29udHJvbFJhbmdlLlZhbHVlKQ0KCUVuZCBTZWxlY3QNCgkNCgl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgIiArIFByZXNzdXJlQ29udHJvbFJhbmdlLlZhbHVlDQoJDQoJDQoJDQoJJzYgTUFYSU1VTSBJTkxFVCBQUkVTU1VSRQ0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJU2VsZWN0IENhc2UgTWF4aW11bUlubGV0UHJlc3N1cmUuVmFsdWVBc1R5cGUNCgkJQ2FzZSAiMTAwIHBzaWcgKDYuOCBiYXIpIg0KCQkJeFBOLlZhbHVlICs9ICJGIg0KCQkJDQoJCUNhc2UgIjUwMCBwc2lnICgzNC40IGJhcikiDQoJCQl4UE4uVmFsdWUgKz0gIkoiDQoJCQ0KCQlDYXNlICIxMDAwIHBzaWcgKDY4LjkgYmFyKSINCgkJCXhQTi5WYWx1ZSArPSAiTCINCgkJQ2FzZSBFbHNlDQoJCQltc2dib3goIlVucmVjb2duaXplZCBJbmxldCBQcmVzc3VyZTogIiArIE1heGltdW1JbmxldFByZXNzdXJlLlZhbHVlKQ0KCUVuZCBTZWxlY3QNCgkNCgl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgIiArIE1heGltdW1JbmxldFByZXNzdXJlLlZhbHVlICsgIiBNQVggSU5MRVQiDQoJDQoJDQoJJzcgUE9SVCBDT05GSUdVUkFUSU9ODQoJJy0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0NCglpZiBVdGlscy5Jc1B1cmdlKCB4RnVuY3Rpb25hbGl0eS5WYWx1ZSkNCgkJJ211c3QgYmUgYSAzIHBvcnQNCgkJeFBOLlZhbHVlICs9ICI2Ig0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMyBQT1JUIg0KCUVsc2UgJzIgcG9ydA0KCQl4UE4uVmFsdWUgKz0gIjUiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAyIFBPUlQiDQoJRW5kIElmDQoJCQ0KCQkNCgknOCBQT1JUUw0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICJNIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBNUEMiDQoJDQoJDQoJJzkgU0VBTCBNQVRFUklBTA0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJSWYgU2VhbE1hdGVyaWFsLlZhbHVlID0gIkZLTSIgVGhlbg0KCQl4UE4uVmFsdWUgKz0gIkEiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBGS00iDQoJRWxzZQ0KCQl4UE4uVmFsdWUgKz0gIkIiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBLQUxSRVoiDQoJRW5kIElmDQoJDQoJDQoJJzEwIEZMT1cgQ09FRkZJQ0lFTlQNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCUlmIEZsb3dDb2VmZmljaWVudC5WYWx1ZSA9ICIwLjAyIiBUaGVuDQoJCXhQTi5WYWx1ZSArPSAiMSINCglFbHNlICAnMC4wNg0KCQl4UE4uVmFsdWUgKz0gIjIiDQoJRW5kIElmDQoJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsICIgKyBGbG93Q29lZmZpY2llbnQuVmFsdWUgKyAiIEN2Ig0KCQ0KCQ0KCScxMSBTRU5TSU5HIE1FQ0hBTklTTQ0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICJQIg0KCQ0KCScxMiBIQU5ETEUNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCXhQTi5WYWx1ZSArPSAiMSINCgkNCgknMTMgSVNPTEFUSU9OIFZBTFZFUw0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICIwIg0KCQ0KCScxNCBDWUxJTkRFUiBDT05ORUNUSU9OUw0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICIwIg0KCQ0KCScxNSBHQVVHRVMNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCXhQTi5WYWx1ZSArPSAiMCINCgkNCgknMTYgT1BUSU9OUw0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICIwIg0KCQ0KRW5kIElm"
		Me.EncodedOnCodifyCode = "DQoNCg=="

#Region "Page xPageFlangeInt"

		Me.PropertiesPage.NextPageName = "xPageOptions"
		Me.PropertiesPage.IconFilename = "PROPERTY_32x32.png"
		Me.ConfigurationCode.Value = ""
		Me.Author.Value = ""
		Me.Description.Value = ""
		' Customer details start blank, with the selection preset to the custom entry.
		Me.CustomerSelection.Value = "Custom..."
		Me.Customer.Value = ""
		Me.CustomerID.Value = ""
		Me.CustomerAddress.Value = ""
		Me.CustomerPhoneNumber.Value = ""
		Me.Note.Value = ""
		Me.FinishPage.IconFilename = "GREEN_CHECK_32.png"
		Me.PathToResults.Value = ""
		' Results go into their own configuration folder. The path starts empty.
		Me.CreateConfigurationFolder.Value = True

		Me.xPageOptions.LocalizedCaptions.Add(New LanguageTag("Pressure Regulator Options", "eng"))
		Me.xPageOptions.LocalizedDescriptions.Add(New LanguageTag("A pressure regulator is a valve that automatically cuts off the flow of a liquid or gas at a certain pressure.", "eng"))
		Me.xPageOptions.UseCustomCaption = True
		' This Name is the string the properties page uses as NextPageName. Renaming one without
		' the other breaks the link between the two pages.
		Me.xPageOptions.Name = "xPageOptions"

		Me.xPageOptions.EncodedOnLoadPageCode = "DQo="
		Me.xPageOptions.NextPageName = "FinishPage"
		' Index 2 gives this page its place among the project's pages. The chain itself runs
		' through the NextPageName strings.
		Me.xPageOptions.Index = 2

		' Hides the whole interface group, so none of its controls appear even though they were
		' built above.
		Me.InterfaceFieldsGroup.Visible = False
		Me.xFunctionality.Name = "xFunctionality"
		' The range 0 to 100 bounds the functionality code that the handler matches against Schem
		' members. It starts at 0.
		Me.xFunctionality.Max = 100
		Me.xFunctionality.Min = 0
		Me.xFunctionality.Value = 0
		Me.xAllowFunctionality.Name = "xAllowFunctionality"
		' Starts false. The handler recomputes it on every child change, so this default holds
		' only until the first run.
		Me.xAllowFunctionality.Value = False
		Me.xActuator.Name = "xActuator"
		Me.xActuator.Max = 4
		Me.xActuator.Min = 0
		Me.xActuator.Value = 0
		Me.xMPCFlowDirection.Name = "xMPCFlowDirection"
		' The handler writes MPCFlowDirection values into this field, so those values have to fit
		' within 0 to 2.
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
		' Fixed title and symbol name for this component. Nothing in this class changes them
		' later.
		Me.xTitle.Value = "Pressure Regulator"
		Me.xSymbolName.Name = "xSymbolName"
		Me.xSymbolName.Value = "PressureRegulator"
		Me.xAdapterID.Name = "xAdapterID"
		Me.xAdapterID.Value = ""
		Me.xIsControlComponent.Name = "xIsControlComponent"
		Me.xIsControlComponent.Value = False
		Me.xIOFitting.Name = "xIOFitting"
		Me.xIOFitting.Max = 4
		Me.xIOFitting.Min = 0
		Me.xIOFitting.Value = 0
		Me.xTopPort.Name = "xTopPort"
		' The handler writes TopPortType values into this field, so those values have to fit
		' within 0 to 2.
		Me.xTopPort.Max = 2
		Me.xTopPort.Min = 0
		Me.xTopPort.Value = 0
		Me.xSWName.Name = "xSWName"
		Me.xSWName.Value = "Regulator.sldasm"
		Me.xACADName.Name = "xACADName"
		Me.xACADName.Value = "Regulator"
		Me.xPathName.Name = "xPathName"
		Me.xPathName.Value = "RegulatorPartPath"
		Me.xWeight.Name = "xWeight"
		' Weight and volume are fixed constants for this part and do not depend on any option.
		Me.xWeight.Value = 0.3
		Me.xVolume.Name = "xVolume"
		Me.xVolume.Value = 0.16
		Me.xCv.Name = "xCv"
		Me.xCv.Value = 0.06
		Me.InterfaceFieldsGroup.Name = "InterfaceFieldsGroup"

		Me.OptionsGroup.LocalizedCaptions.Add(New LanguageTag("Options", "eng"))

		Me.OptionsGroup.UseCustomCaption = True
		Me.OptionsGroup.Name = "OptionsGroup"

		' Each item attaches itself to FlowDirection through its constructor, so the local
		' variables are not used again. The texts must stay exactly Upstream and Downstream,
		' because the handler finds these items with GetValueListItem by those strings and
		' compares the value against them.
		Dim FDAUp As New XComboBoxItem(Me.FlowDirection, "Upstream", "arrow_up_blue.png")
		Dim FDADown As New XComboBoxItem(Me.FlowDirection, "Downstream", "arrow_down_blue.png")
		Me.FlowDirection.Name = "FlowDirection"
		Me.FlowDirection.LocalizedCaptions.Add(New LanguageTag("Flow Direction", "eng"))
		' LimitToList keeps the value to one of the two items, which is why the flow-direction
		' Select Case in the handler covers only two cases.
		Me.FlowDirection.LimitToList = True
		Me.FlowDirection.UseCustomCaption = True
		' Downstream is the starting choice. Once the handler runs, it maps to the down arrow and
		' a center top port, unless the functionality forces Upstream.
		Me.FlowDirection.Value = "Downstream"

		' The handler compares each item text character for character in its range Select Case.
		' Changing a text here without changing it there sends that choice to the
		' unrecognized-range message.
		Dim PCR1 As New XComboBoxItem(Me.PressureControlRange, "0 to 10 psig (0 to 0.68 bar)", "")
		Dim PCR2 As New XComboBoxItem(Me.PressureControlRange, "0 to 25 psig (0 to 1.7 bar)", "")
		Dim PCR3 As New XComboBoxItem(Me.PressureControlRange, "0 to 50 psig (0 to 3.4 bar)", "")
		Dim PCR4 As New XComboBoxItem(Me.PressureControlRange, "0 to 100 psig (0 to 6.8 bar)", "")
		Dim PCR5 As New XComboBoxItem(Me.PressureControlRange, "0 to 250 psig (0 to 17.2 bar)", "")
		Dim PCR6 As New XComboBoxItem(Me.PressureControlRange, "0 to 500 psig (0 to 34.4 bar)", "")
		Dim PCR7 As New XComboBoxItem(Me.PressureControlRange, "0 to 1000 psig (0 to 68.9 bar)", "")
		Me.PressureControlRange.Name = "PressureControlRange"
		Me.PressureControlRange.LocalizedCaptions.Add(New LanguageTag("Pressure Control Range", "eng"))
		Me.PressureControlRange.LimitToList = True
		Me.PressureControlRange.UseCustomCaption = True
		' The default is the first item, which adds the letter C to the part number.
		Me.PressureControlRange.Value = "0 to 10 psig (0 to 0.68 bar)"

		' Same exact-match rule as the range items. These three map, in order, to F, J and L.
		Dim MIP1 As New XComboBoxItem(Me.MaximumInletPressure, "100 psig (6.8 bar)", "")
		Dim MIP2 As New XComboBoxItem(Me.MaximumInletPressure, "500 psig (34.4 bar)", "")
		Dim MIP3 As New XComboBoxItem(Me.MaximumInletPressure, "1000 psig (68.9 bar)", "")
		Me.MaximumInletPressure.Name = "MaximumInletPressure"
		' Shown as help text only. Nothing checks that the chosen inlet pressure fits the chosen
		' control range.
		Me.MaximumInletPressure.LocalizedDescriptions.Add(New LanguageTag("For better resolution and control, select a pressure that closely matches system pressure", "eng"))
		Me.MaximumInletPressure.LocalizedCaptions.Add(New LanguageTag("Max Inlet Pressure", "eng"))
		Me.MaximumInletPressure.LimitToList = True
		Me.MaximumInletPressure.UseCustomCaption = True
		' The default maps to F and appears in the description as "100 psig (6.8 bar) MAX INLET".
		Me.MaximumInletPressure.Value = "100 psig (6.8 bar)"

		' Only FKM is tested by name in the handler. Every other value, Kalrez included, gives
		' code B and the description text KALREZ.
		Dim SM1 As New XComboBoxItem(Me.SealMaterial, "FKM", "")
		Dim SM2 As New XComboBoxItem(Me.SealMaterial, "Kalrez", "")
		Me.SealMaterial.Name = "SealMaterial"
		Me.SealMaterial.LocalizedDescriptions.Add(New LanguageTag("Select a material for the seal. ", "eng"))
		Me.SealMaterial.LocalizedCaptions.Add(New LanguageTag("Seal Material", "eng"))
		Me.SealMaterial.LimitToList = True
		Me.SealMaterial.UseCustomCaption = True
		Me.SealMaterial.Value = "FKM"

		' Only 0.02 is tested by name. Any other value, here 0.06, gives code 2.
		Dim FC1 As New XComboBoxItem(Me.FlowCoefficient, "0.02", "")
		Dim FC2 As New XComboBoxItem(Me.FlowCoefficient, "0.06", "")
		Me.FlowCoefficient.Name = "FlowCoefficient"
		Me.FlowCoefficient.LocalizedCaptions.Add(New LanguageTag("Flow Coefficient (Cv)", "eng"))
		Me.FlowCoefficient.LimitToList = True
		Me.FlowCoefficient.UseCustomCaption = True
		Me.FlowCoefficient.Value = "0.02"

		' Starts disabled because IsCustom starts false. From then on, the handler sets Enabled
		' from IsCustom on every run.
		Me.xPN.Enabled = False
		Me.xPN.Name = "xPN"
		Me.xPN.LocalizedCaptions.Add(New LanguageTag("PN", "eng"))
		Me.xPN.UseCustomCaption = True
		' Starts empty. The non-custom branch of the handler fills it on its first run.
		Me.xPN.Value = ""

		Me.xDescription.Enabled = False
		Me.xDescription.Name = "xDescription"
		Me.xDescription.LocalizedCaptions.Add(New LanguageTag("Description", "eng"))
		Me.xDescription.UseCustomCaption = True
		Me.xDescription.Value = ""

		Me.xSupplier.Enabled = False
		Me.xSupplier.Name = "xSupplier"
		Me.xSupplier.LocalizedDescriptions.Add(New LanguageTag("The supplier of the component", "eng"))
		Me.xSupplier.LocalizedCaptions.Add(New LanguageTag("Supplier", "eng"))
		Me.xSupplier.UseCustomCaption = True
		' Preset to the same supplier text the non-custom branch writes, so the field already
		' holds that value before the handler first runs.
		Me.xSupplier.Value = "SWAGELOK"

		Me.IsCustom.Name = "IsCustom"
		Me.IsCustom.LocalizedDescriptions.Add(New LanguageTag("Select to enter a custom 3rd party Pressure Regulator", "eng"))
		Me.IsCustom.LocalizedCaptions.Add(New LanguageTag("Custom", "eng"))
		' An encoded value-changed string is stored with the field. The compiled handler attached
		' to this field further down is IsCustom_ValueChanged.
		Me.IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
		Me.IsCustom.UseCustomCaption = True
		' Defaults to false, so the part number and description are generated rather than typed.
		Me.IsCustom.Value = False

#End Region

		'Add Handlers
		AddHandler Me.xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
		AddHandler Me.OnCodify, AddressOf Me_OnCodify
		' Attached to the project rather than to one field, so it runs for a change to any child
		' field. It is the handler that rebuilds the interface values and the outputs.
		AddHandler Me.OnChildValueChanged, AddressOf Me_OnChildValueChanged
		' Attached to the IsCustom field alone. It only clears outputs and is separate from the
		' project-wide handler above.
		AddHandler Me.IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged

		' Cleared last, after every field, list item and handler is in place.
		Me.Initializing = False
	End Sub

	''' <summary>
	''' Clears the three outputs when custom is switched on, so the user starts from empty boxes
	''' instead of the last generated part. Switching it off clears nothing here; the non-custom
	''' branch of the child-changed handler overwrites all three on its next run.
	''' </summary>
	Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
		If Me.IsCustom.Value = True Then
			Me.xPN.Value = ""
			Me.xDescription.Value = ""
			Me.xSupplier.Value = ""
		End If
	End Sub

	Sub xPageOptions_OnLoadPage()
	End Sub

	Sub Me_OnCodify()
	End Sub

	''' <summary>
	''' Recomputes everything from current values in a fixed order. It sets the allow flag from the
	''' functionality, then visibility from IsCustom, then any forced flow direction, then the
	''' interface arrow and top port from the flow direction, and last the part number and
	''' description when the part is not custom. The flow direction has to be forced before it is
	''' mapped, so that the arrow matches the forced choice.
	''' </summary>
	Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
		'Set AllowFunctionality now that Functionality has been set
		Select Case xFunctionality.ValueAsType
			' The allow flag becomes true only for the BowBot, BowTop, TBot and TTop variants and
			' for Iso and IsoThru. Every other listed code, and any value reaching Case Else,
			' gives false.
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
			Case Schem.PurgeLeft '3-port is in the catalogue, but never used
				xAllowFunctionality.Value = False
			Case Schem.PurgeRight '3-port is in the catalogue, but never used
				xAllowFunctionality.Value = False
			Case Schem.PurgeThru '3-port is in the catalogue, but never used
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

		'Set Custom Visibility
		PressureControlRange.Visible = Not IsCustom.Value
		' The four option pickers are hidden, and the three outputs unlocked, exactly when
		' IsCustom is true, and the reverse when it is false. FlowDirection and IsCustom stay
		' visible in both modes.
		MaximumInletPressure.Visible = Not IsCustom.Value
		SealMaterial.Visible = Not IsCustom.Value
		FlowCoefficient.Visible = Not IsCustom.Value
		' Enabled follows IsCustom directly, which matches the disabled state set in the
		' constructor while IsCustom starts false.
		xPN.Enabled = IsCustom.Value
		xDescription.Enabled = IsCustom.Value
		xSupplier.Enabled = IsCustom.Value

		'because Filter is directional, we must make sure the direction works with the functionality
		If Utils.IsTBot(xFunctionality.Value) Or Utils.IsBowBot(xFunctionality.Value) Then
			' When Utils reports a TBot or BowBot functionality, Upstream is forced and Downstream
			' disabled, so the user cannot switch back.
			FlowDirection.Value = "Upstream"
			FlowDirection.GetValueListItem("Upstream").IsEnabled = True
			FlowDirection.GetValueListItem("Downstream").IsEnabled = False
		ElseIf Utils.IsTTop(xFunctionality.Value) Or Utils.IsBowTop(xFunctionality.Value) Then
			' TTop and BowTop are the mirror case: Downstream is forced and the Upstream item
			' disabled.
			FlowDirection.Value = "Downstream"

			FlowDirection.GetValueListItem("Upstream").IsEnabled = False
			FlowDirection.GetValueListItem("Downstream").IsEnabled = True
		Else
			' Any other functionality frees both items and leaves the current choice as it is,
			' including one that an earlier run forced.
			FlowDirection.GetValueListItem("Upstream").IsEnabled = True
			FlowDirection.GetValueListItem("Downstream").IsEnabled = True
		End If

		'set the interface flow direction
		Select Case Me.FlowDirection.ValueAsType
			' Upstream gives the up arrow with a side top port, and Downstream the down arrow with
			' a center top port. There is no Case Else, so any other value would leave both
			' interface fields at their previous values.
			Case "Upstream"
				Me.xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
				'regulators are always center in-side out
				xTopPort.Value = TopPortType.Side
			Case "Downstream"
				Me.xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
				'regulators are always center in-side out
				xTopPort.Value = TopPortType.Center
		End Select

		' Custom parts skip this block entirely, so a typed part number, description and supplier
		' are never overwritten while IsCustom is true.
		If IsCustom.Value = False Then 'Then fill in accordingly

			'determine PN & Descriptipon
			xDescription.Value = "PRESSURE REGULATOR, KCP SERIES"
			' Each run starts xPN and xDescription again from fixed text, so repeated runs never
			' stack characters. Worked example with all defaults and a functionality that Utils
			' does not report as purge: after the three-letter prefix come 1, C, F, 5, M, A, 1,
			' then P, 1, 0, 0, 0, 0, giving a 16-character part number.
			xPN.Value = "KCP"
			xSupplier.Value = "SWAGELOK"

			'4 BODY MATERIAL
			'--------------
			xPN.Value += "1"  '316 SS
			' Body material is fixed, always code 1 with the same text.
			xDescription.Value += ", 316 SS"


			'5 PRESSURE CONTROL RANGE
			'-----------------------
			Select Case PressureControlRange.ValueAsType
				' One letter per control range, in the same order as the list items: C, D, E, F,
				' G, J, L.
				Case "0 to 10 psig (0 to 0.68 bar)"
					xPN.Value += "C"
				Case "0 to 25 psig (0 to 1.7 bar)"
					xPN.Value += "D"
				Case "0 to 50 psig (0 to 3.4 bar)"
					xPN.Value += "E"
				Case "0 to 100 psig (0 to 6.8 bar)"
					xPN.Value += "F"
				Case "0 to 250 psig (0 to 17.2 bar)"
					xPN.Value += "G"
				Case "0 to 500 psig (0 to 34.4 bar)"
					xPN.Value += "J"
				Case "0 to 1000 psig (0 to 68.9 bar)"
					xPN.Value += "L"
				Case Else
					' An unlisted range shows a message box and adds no letter, so every later
					' code shifts one place left. The description line below still appends the raw
					' value.
					MsgBox("Unrecognized Range: " + PressureControlRange.Value)
			End Select

			' The description takes the item text verbatim, psig and bar figures included.
			xDescription.Value += ", " + PressureControlRange.Value

			'6 MAXIMUM INLET PRESSURE
			'-----------------------
			Select Case MaximumInletPressure.ValueAsType
				' The inlet letters reuse the range letters for the same pressures. 100 psig gives
				' F, as in the 0 to 100 range; 500 gives J and 1000 gives L.
				Case "100 psig (6.8 bar)"
					xPN.Value += "F"
				Case "500 psig (34.4 bar)"
					xPN.Value += "J"
				Case "1000 psig (68.9 bar)"
					xPN.Value += "L"
				Case Else
					' Behaves like the range case: a message box and no letter.
					MsgBox("Unrecognized Inlet Pressure: " + MaximumInletPressure.Value)
			End Select

			' With the default this appends ", 100 psig (6.8 bar) MAX INLET".
			xDescription.Value += ", " + MaximumInletPressure.Value + " MAX INLET"


			'7 PORT CONFIGURATION
			'-------------------
			If Utils.IsPurge(xFunctionality.Value) Then
				'must be a 3 port
				xPN.Value += "6"
				' A purge functionality, as reported by Utils.IsPurge, gives digit 6 and the text
				' 3 PORT.
				xDescription.Value += ", 3 PORT"
			Else '2 port
				' Every other functionality falls here and gives digit 5 and the text 2 PORT.
				xPN.Value += "5"
				xDescription.Value += ", 2 PORT"
			End If


			'8 PORTS
			'-------------------
			xPN.Value += "M"
			' The port code M is the same for every generated part.
			xDescription.Value += ", MPC"


			'9 SEAL MATERIAL
			'-------------------
			If SealMaterial.Value = "FKM" Then
				' Exact string match on FKM. The Kalrez branch writes its description text in
				' capitals.
				xPN.Value += "A"
				xDescription.Value += ", FKM"
			Else
				xPN.Value += "B"
				xDescription.Value += ", KALREZ"
			End If


			'10 FLOW COEFFICIENT
			'-------------------
			If FlowCoefficient.Value = "0.02" Then
				' Exact string match on "0.02" gives 1. Anything else gives 2.
				xPN.Value += "1"
			Else  '0.06
				xPN.Value += "2"
			End If

			' With defaults the description ends ", 2 PORT, MPC, FKM, 0.02 Cv". The six characters
			' that follow in the part number are fixed and depend on no user choice.
			xDescription.Value += ", " + FlowCoefficient.Value + " Cv"


			'11 SENSING MECHANISM
			'---------------------------------------
			xPN.Value += "P"

			'12 HANDLE
			'-------------------------------------
			xPN.Value += "1"

			'13 ISOLATION VALVES
			'-------------------------------------
			xPN.Value += "0"

			'14 CYLINDER CONNECTIONS
			'-------------------------------------
			xPN.Value += "0"

			'15 GAUGES
			'-------------------------------------
			xPN.Value += "0"

			'16 OPTIONS
			'-------------------------------------
			xPN.Value += "0"

		End If

	End Sub

	Private Sub Me_UpdateReferencedFields() Handles Me.OnUpdateSQLs
	End Sub

#End Region

End Class
