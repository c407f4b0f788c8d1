Option Strict Off
Option Explicit On

Imports Engine
Imports System.ComponentModel
Imports Engine.FileExtensions
Imports CalsaNexInterfaces

''' <summary>
''' Back-pressure regulator configurator. Hidden interface fields and user-facing options sit on a
''' single options page. Me_OnChildValueChanged recomputes the interface values, the allowed flow
''' direction and, unless IsCustom is set, the part number, description and supplier.
''' </summary>
Public Class BackPressureRegulatorClass
	Inherits Engine.ConfiguratorProject

	''' <summary>
	''' The one options page. Both InterfaceFieldsGroup and OptionsGroup are created on it, and its
	''' NextPageName leads straight to FinishPage.
	''' </summary>
	Public WithEvents xPageOptions As Engine.ConfiguratorPage
	Public WithEvents xPageOptionsControl As Engine.XPage
	Public WithEvents InterfaceFieldsGroup As Engine.ConfiguratorGroup
	''' <summary>
	''' Holds a Schem value compared in Me_OnChildValueChanged. It drives xAllowFunctionality, the
	''' permitted flow directions and the 2-port or 3-port segment of the part number.
	''' </summary>
	Public WithEvents xFunctionality As Engine.IntegerField
	Public WithEvents xFunctionalityControl As Engine.XTextBox
	''' <summary>
	''' Recomputed on every child change from xFunctionality alone; it is never read back inside
	''' this class.
	''' </summary>
	Public WithEvents xAllowFunctionality As Engine.BooleanField
	Public WithEvents xAllowFunctionalityControl As Engine.XCheckBox
	Public WithEvents xActuator As Engine.IntegerField
	Public WithEvents xActuatorControl As Engine.XTextBox
	''' <summary>
	''' Interface copy of FlowDirection, written as MPCFlowDirection.ArrowUp or ArrowDown by the
	''' Select on FlowDirection.ValueAsType.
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
	''' <summary>
	''' Like xIsControlComponent, xIOFitting, xTopPort, xSWName, xPathName, xWeight, xVolume and
	''' xCv, this field is created without a control, so it has no editor even if the group were
	''' shown.
	''' </summary>
	Public WithEvents xAdapterID As Engine.TextField
	Public WithEvents xIsControlComponent As Engine.BooleanField
	Public WithEvents xIOFitting As Engine.IntegerField
	Public WithEvents xTopPort As Engine.IntegerField
	Public WithEvents xSWName As Engine.TextField
	Public WithEvents xACADName As Engine.TextField
	Public WithEvents xACADNameControl As Engine.XTextBox
	Public WithEvents xPathName As Engine.TextField
	Public WithEvents xWeight As Engine.DoubleField
	Public WithEvents xVolume As Engine.DoubleField
	Public WithEvents xCv As Engine.DoubleField
	''' <summary>
	''' Groups the visible choices and the generated part number, description and supplier fields.
	''' </summary>
	Public WithEvents OptionsGroup As Engine.ConfiguratorGroup
	''' <summary>
	''' Its two list items are compared by exact text in Me_OnChildValueChanged, so renaming an item
	''' means changing those string literals too.
	''' </summary>
	Public WithEvents FlowDirection As Engine.TextField
	Public WithEvents FlowDirectionControl As Engine.XCardBox
	''' <summary>
	''' Each item text is also a Case label in the part-number Select and is appended verbatim to
	''' the description, so the texts must stay identical in both places.
	''' </summary>
	Public WithEvents PressureControlRange As Engine.TextField
	Public WithEvents PressureControlRangeControl As Engine.XComboBox
	''' <summary>
	''' Only "FKM" is tested by name; any other value, including an empty one, produces the
	''' alternative seal code.
	''' </summary>
	Public WithEvents SealMaterial As Engine.TextField
	Public WithEvents SealMaterialControl As Engine.XComboBox
	''' <summary>
	''' Generated part number. It is rebuilt from scratch by concatenation while IsCustom is False
	''' and only becomes editable when IsCustom is True.
	''' </summary>
	Public WithEvents xPN As Engine.TextField
	Public WithEvents xPNControl As Engine.XTextBox
	Public WithEvents xDescription As Engine.TextField
	Public WithEvents xDescriptionControl As Engine.XMultilineTextBox
	Public WithEvents xSupplier As Engine.TextField
	Public WithEvents xSupplierControl As Engine.XTextBox
	''' <summary>
	''' Switches between the generated part and a user-entered one. It controls visibility,
	''' enablement and whether the part number is rebuilt.
	''' </summary>
	Public WithEvents IsCustom As Engine.BooleanField
	Public WithEvents IsCustomControl As Engine.XCheckBox

	''' <summary>
	''' Builds the field tree parent-first: page, then groups, then each field under its group, then
	''' a control bound to the field. It then sets captions, limits and defaults, and attaches the
	''' handlers last. A field must exist before it is used as the parent or bound field of the next
	''' constructor call.
	''' </summary>
	Public Sub New(ByVal parentConfigurator As Engine.ConfiguratorProject, ByVal path As String, ByVal owningApp As KBAppEnum, ByVal name As String)
		MyBase.New(parentConfigurator, path, owningApp, name)

		' Reused for every list item. Each XComboBoxItem receives its owning field as the first
		' argument, and the variable is reassigned and never read afterwards.
		Dim Item As XComboBoxItem
		' The page takes Me as its parent, and both groups below take this page as theirs.
		XPageOptions = New Engine.ConfiguratorPage(Me, "xPageOptions")
		XPageOptionsControl = New Engine.XPage(Me.XPageOptions)
		' The interface group is created before its fields, which are all passed
		' Me.InterfaceFieldsGroup as their parent.
		InterfaceFieldsGroup = New Engine.ConfiguratorGroup(Me.XPageOptions, "InterfaceFieldsGroup")
		xFunctionality = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xFunctionality")
		xFunctionalityControl = New Engine.XTextBox(Me.xFunctionality)
		xAllowFunctionality = New Engine.BooleanField(Me.InterfaceFieldsGroup, "xAllowFunctionality")
		xAllowFunctionalityControl = New Engine.XCheckBox(Me.xAllowFunctionality)
		xActuator = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xActuator")
		xActuatorControl = New Engine.XTextBox(Me.xActuator)
		xMPCFlowDirection = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xMPCFlowDirection")
		xMPCFlowDirectionControl = New Engine.XTextBox(Me.xMPCFlowDirection)
		xNormallyOpen = New Engine.BooleanField(Me.InterfaceFieldsGroup, "xNormallyOpen")
		xNormallyOpenControl = New Engine.XCheckBox(Me.xNormallyOpen)
		xCommonPort = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xCommonPort")
		xCommonPortControl = New Engine.XTextBox(Me.xCommonPort)
		xControlPort = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xControlPort")
		xControlPortControl = New Engine.XTextBox(Me.xControlPort)
		xTitle = New Engine.TextField(Me.InterfaceFieldsGroup, "xTitle")
		xTitleControl = New Engine.XTextBox(Me.xTitle)
		xSymbolName = New Engine.TextField(Me.InterfaceFieldsGroup, "xSymbolName")
		xSymbolNameControl = New Engine.XTextBox(Me.xSymbolName)
		xAdapterID = New Engine.TextField(Me.InterfaceFieldsGroup, "xAdapterID")
		xIsControlComponent = New Engine.BooleanField(Me.InterfaceFieldsGroup, "xIsControlComponent")
		xIOFitting = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xIOFitting")
		xTopPort = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xTopPort")
		xSWName = New Engine.TextField(Me.InterfaceFieldsGroup, "xSWName")
		xACADName = New Engine.TextField(Me.InterfaceFieldsGroup, "xACADName")
		xACADNameControl = New Engine.XTextBox(Me.xACADName)
		xPathName = New Engine.TextField(Me.InterfaceFieldsGroup, "xPathName")
		xWeight = New Engine.DoubleField(Me.InterfaceFieldsGroup, "xWeight")
		xVolume = New Engine.DoubleField(Me.InterfaceFieldsGroup, "xVolume")
		xCv = New Engine.DoubleField(Me.InterfaceFieldsGroup, "xCv")
		' The options group must be created before FlowDirection, PressureControlRange,
		' SealMaterial, xPN, xDescription, xSupplier and IsCustom, which name it as their parent.
		OptionsGroup = New Engine.ConfiguratorGroup(Me.XPageOptions, "OptionsGroup")
		FlowDirection = New Engine.TextField(Me.OptionsGroup, "FlowDirection")
		FlowDirectionControl = New Engine.XCardBox(Me.FlowDirection)
		PressureControlRange = New Engine.TextField(Me.OptionsGroup, "PressureControlRange")
		PressureControlRangeControl = New Engine.XComboBox(Me.PressureControlRange)
		SealMaterial = New Engine.TextField(Me.OptionsGroup, "SealMaterial")
		SealMaterialControl = New Engine.XComboBox(Me.SealMaterial)
		xPN = New Engine.TextField(Me.OptionsGroup, "xPN")
		xPNControl = New Engine.XTextBox(Me.xPN)
		xDescription = New Engine.TextField(Me.OptionsGroup, "xDescription")
		xDescriptionControl = New Engine.XMultilineTextBox(Me.xDescription)
		xSupplier = New Engine.TextField(Me.OptionsGroup, "xSupplier")
		xSupplierControl = New Engine.XTextBox(Me.xSupplier)
		IsCustom = New Engine.BooleanField(Me.OptionsGroup, "IsCustom")
		IsCustomControl = New Engine.XCheckBox(Me.IsCustom)

		' The imported namespace matches the assembly added to ReferencedAssemblyPaths two lines
		' below; the Schem, MPCFlowDirection and TopPortType names used in the handlers come
		' through these Imports.
		[Imports].Add(New StringClass("CalsaNexInterfaces"))
		EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
		' The path starts with a placeholder token rather than a drive, so it is resolved against
		' the configurator directory rather than used as a literal path.
		ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))
		EncodedOnChildValueChangedCode = "J1NldCBBbGxvd0Z1bmN0aW9uYWxpdHkgbm93IHRoYXQgRnVuY3Rpb25hbGl0eSBoYXMgYmVlbiBzZXQNClNlbGVjdCBDYXNlIHhGdW5jdGlvbmFsaXR5LlZhbHVlQXNUeXBlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93Qm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd1RvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkRvd25MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbXB0eQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZERvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbmRVcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbmRMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQgJzMtcG9ydCBpcyBpbiB0aGUgY2F0YWxvZ3VlIGJ1dCBhY2NvcmRpbmcgdG8gQnJhbmRvbiBpdCdzIG5ldmVyIHVzZWQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0ICczLXBvcnQgaXMgaW4gdGhlIGNhdGFsb2d1ZSBidXQgYWNjb3JkaW5nIHRvIEJyYW5kb24gaXQncyBuZXZlciB1c2VkDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1ICczLXBvcnQgaXMgaW4gdGhlIGNhdGFsb2d1ZSBidXQgYWNjb3JkaW5nIHRvIEJyYW5kb24gaXQncyBuZXZlciB1c2VkDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KDQoNCg0KDQoNCidiZWNhdXNlIGJhY2sgcHJlc3N1cmUgcmVndWxhdG9yIGlzIGRpcmVjdGlvbmFsLCB3ZSBtdXN0IG1ha2Ugc3VyZSB0aGUgZGlyZWN0aW9uIHdvcmtzIHdpdGggdGhlIGZ1bmN0aW9uYWxpdHkNCidiYWNrIHByZXNzdXJlIHJlZ3VsYXRvciBjb21lcyBpbiBvbiB0aGUgc2lkZSBwb3J0LCBzbyBhIGJvdHRvbSB0IHR5cGUgZnVuY3Rpb25hbGl0eSB3b3VsZCBuZWVkIHRvIGJlIGZsb3dpbmcgdXBzDQppZiBVdGlscy5Jc1RCb3QoeEZ1bmN0aW9uYWxpdHkuVmFsdWUpIG9yIFV0aWxzLklzQm93Qm90KHhGdW5jdGlvbmFsaXR5LlZhbHVlKSBUaGVuDQoJRmxvd0RpcmVjdGlvbi5WYWx1ZSA9ICJEb3duc3RyZWFtIg0KCQ0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiVXBzdHJlYW0iKS5Jc0VuYWJsZWQgPSBGYWxzZQ0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiRG93bnN0cmVhbSIpLklzRW5hYmxlZCA9IFRydWUNCg0KRWxzZUlmIFV0aWxzLklzVFRvcCh4RnVuY3Rpb25hbGl0eS5WYWx1ZSkgb3IgVXRpbHMuSXNCb3dUb3AoeEZ1bmN0aW9uYWxpdHkuVmFsdWUpIFRoZW4NCglGbG93RGlyZWN0aW9uLlZhbHVlID0gIlVwc3RyZWFtIg0KDQoJRmxvd0RpcmVjdGlvbi5HZXRWYWx1ZUxpc3RJdGVtKCJVcHN0cmVhbSIpLklzRW5hYmxlZCA9IFRydWUNCglGbG93RGlyZWN0aW9uLkdldFZhbHVlTGlzdEl0ZW0oIkRvd25zdHJlYW0iKS5Jc0VuYWJsZWQgPSBGYWxzZQ0KRWxzZQ0KCUZsb3dEaXJlY3Rpb24uR2V0VmFsdWVMaXN0SXRlbSgiVXBzdHJlYW0iKS5Jc0VuYWJsZWQgPSBUcnVlDQoJRmxvd0RpcmVjdGlvbi5HZXRWYWx1ZUxpc3RJdGVtKCJEb3duc3RyZWFtIikuSXNFbmFibGVkID0gVHJ1ZQ0KRW5kIElmDQoNCg0KJ3NldCB0aGUgaW50ZXJmYWNlIGZsb3cgZGlyZWN0aW9uIGFuZCB0b3AgcG9ydA0KU2VsZWN0IENhc2UgTWUuRmxvd0RpcmVjdGlvbi5WYWx1ZUFzVHlwZQ0KCUNhc2UgIlVwc3RyZWFtIg0KCQlNZS54TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dVcA0KCQknYmFjayBwcmVzc3VyZSByZWd1bGF0b3IgaXMgYWx3YXlzIHNpZGUgaW4sIGNlbnRlciBvdXQNCgkJeFRvcFBvcnQuVmFsdWUgPSBUb3BQb3J0VHlwZS5DZW50ZXINCglDYXNlICJEb3duc3RyZWFtIg0KCQlNZS54TVBDRmxvd0RpcmVjdGlvbi5WYWx1ZSA9IE1QQ0Zsb3dEaXJlY3Rpb24uQXJyb3dEb3duDQoJCSdiYWNrIHByZXNzdXJlIHJlZ3VsYXRvciBpcyBhbHdheXMgc2lkZSBpbiwgY2VudGVyIG91dA0KCQl4VG9wUG9ydC5WYWx1ZSA9IFRvcFBvcnRUeXBlLlNpZGUNCkVuZCBTZWxlY3QNCg0KDQoNCidTZXQgQ3VzdG9tIFZpc2liaWxpdHkNClByZXNzdXJlQ29udHJvbFJhbmdlLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNClNlYWxNYXRlcmlhbC5WaXNpYmxlID0gTm90IElzQ3VzdG9tLlZhbHVlDQp4UE4uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4RGVzY3JpcHRpb24uRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQp4U3VwcGxpZXIuRW5hYmxlZCA9IElzQ3VzdG9tLlZhbHVlDQoNCklmIElzQ3VzdG9tLlZhbHVlID0gRmFsc2UgVGhlbiANCgkNCgknZGV0ZXJtaW5lIFBOICYgRGVzY3JpdHBpb24NCgl4RGVzY3JpcHRpb24uVmFsdWUgPSAiQkFDSy1QUkVTU1VSRSBSRUdVTEFUT1IsIEtDQiBTRVJJRVMiDQoJeFBOLlZhbHVlID0gIktDQiINCgkNCgknNCBCT0RZIE1BVEVSSUFMDQoJJy0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0NCgl4UE4uVmFsdWUgKz0gIjEiICAnMzE2IFNTDQoJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIDMxNiBTUyINCgl4U3VwcGxpZXIuVmFsdWUgPSAiU1dBR0VMT0siDQoJDQoJJzUgUFJFU1NVUkUgQ09OVFJPTCBSQU5HRQ0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJU2VsZWN0IENhc2UgUHJlc3N1cmVDb250cm9sUmFuZ2UuVmFsdWVBc1R5cGUNCgkJQ2FzZSAiMCB0byAxMCBwc2lnICgwIHRvIDAuNjggYmFyKSINCgkJCXhQTi5WYWx1ZSArPSAiQyINCgkJCQ0KCQlDYXNlICIwIHRvIDI1IHBzaWcgKDAgdG8gMS43IGJhcikiDQoJCQl4UE4uVmFsdWUgKz0gIkQiDQoJCQ0KCQlDYXNlICIwIHRvIDUwIHBzaWcgKDAgdG8gMy40IGJhcikiDQoJCQl4UE4uVmFsdWUgKz0gIkUiDQoJCQ0KCQlDYXNlICIwIHRvIDEwMCBwc2lnICgwIHRvIDYuOCBiYXIpIg0KCQkJeFBOLlZhbHVlICs9ICJGIg0KCQkNCgkJQ2FzZSAiMCB0byAyNTAgcHNpZyAoMCB0byAxNy4yIGJhcikiDQoJCQl4UE4uVmFsdWUgKz0gIkciDQoJCQkJDQoJCUNhc2UgRWxzZQ0KCQkJbXNnYm94KCJVbnJlY29nbml6ZWQgUmFuZ2U6ICIgKyBQcmVzc3VyZUNvbnRyb2xSYW5nZS5WYWx1ZSkNCglFbmQgU2VsZWN0DQoJDQoJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsICIgKyBQcmVzc3VyZUNvbnRyb2xSYW5nZS5WYWx1ZQ0KCQ0KCQ0KCQ0KCSc2IE1BWElNVU0gSU5MRVQgUFJFU1NVUkUNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCXhQTi5WYWx1ZSArPSAiMCINCgkNCgkNCgknNyBQT1JUIENPTkZJR1VSQVRJT04NCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCWlmIFV0aWxzLklzUHVyZ2UoIHhGdW5jdGlvbmFsaXR5LlZhbHVlKQ0KCQknbXVzdCBiZSBhIDMgcG9ydA0KCQl4UE4uVmFsdWUgKz0gIjgiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAzIFBPUlQiDQoJRWxzZSAnMiBwb3J0DQoJCXhQTi5WYWx1ZSArPSAiNyINCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIDIgUE9SVCINCglFbmQgSWYNCgkJDQoJCQ0KCSc4IFBPUlRTDQoJJy0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0NCgl4UE4uVmFsdWUgKz0gIk0iDQoJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIE1QQyINCgkNCgkNCgknOSBTRUFMIE1BVEVSSUFMDQoJJy0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0NCglJZiBTZWFsTWF0ZXJpYWwuVmFsdWUgPSAiRktNIiBUaGVuDQoJCXhQTi5WYWx1ZSArPSAiQSINCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEZLTSINCglFbHNlDQoJCXhQTi5WYWx1ZSArPSAiQiINCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIEtBTFJFWiINCglFbmQgSWYNCgkNCgkNCgknMTAgRkxPVyBDT0VGRklDSUVOVA0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICI0Ig0KCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAwLjEwIEN2Ig0KCQ0KCQ0KCScxMSBTRU5TSU5HIE1FQ0hBTklTTQ0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICJQIg0KCQ0KCScxMiBIQU5ETEUNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCXhQTi5WYWx1ZSArPSAiMSINCgkNCgknMTMgSVNPTEFUSU9OIFZBTFZFUw0KCSctLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tDQoJeFBOLlZhbHVlICs9ICItMCINCgkNCgknMTQgQ1lMSU5ERVIgQ09OTkVDVElPTlMNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCXhQTi5WYWx1ZSArPSAiMCINCgkNCgknMTUgR0FVR0VTDQoJJy0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0NCgl4UE4uVmFsdWUgKz0gIjAiDQoJDQoJJzE2IE9QVElPTlMNCgknLS0tLS0tLS0tLS0tLS0tLS0tLS0tLS0tLQ0KCXhQTi5WYWx1ZSArPSAiMCINCgkNCkVuZCBJZg=="
		EncodedOnCodifyCode = "DQoNCg=="

		'========================================================================================================================================
		'		Options Page
		'========================================================================================================================================

		PropertiesPage.NextPageName = "xPageOptions"
		' Standard properties page fields are cleared, and CreateConfigurationFolder is set to
		' True.
		PropertiesPage.IconFilename = "PROPERTY_32x32.png"
		ConfigurationCode.Value = ""
		Author.Value = ""
		Description.Value = ""
		' The customer selection defaults to the free-entry choice, and all customer detail fields
		' start empty.
		CustomerSelection.Value = "Custom..."
		Customer.Value = ""
		CustomerID.Value = ""
		CustomerAddress.Value = ""
		CustomerPhoneNumber.Value = ""
		Note.Value = ""
		FinishPage.IconFilename = "GREEN_CHECK_32.png"
		PathToResults.Value = ""
		CreateConfigurationFolder.Value = True

		'xPageOptions
		xPageOptions.LocalizedCaptions.Add(New LanguageTag("Back-Pressure Regulator Options", "eng"))
		' The caption and description are tagged "eng"; other languages would need their own
		' LanguageTag entries.
		xPageOptions.LocalizedDescriptions.Add(New LanguageTag("Back-pressure regulators control inlet pressure by balancing an adjustable spring force against the force of the inlet pressure.", "eng"))
		xPageOptions.UseCustomCaption = True
		xPageOptions.Name = "xPageOptions"
		xPageOptions.EncodedOnLoadPageCode = "DQo="
		' Skips directly to the finish page after options, so this is the last editable page.
		xPageOptions.NextPageName = "FinishPage"
		' Index 2 places this page after the properties page, whose NextPageName points here.
		xPageOptions.Index = 2

		'InterfaceFieldsGroup
		InterfaceFieldsGroup.Visible = False

		'xFunctionality
		xFunctionality.Name = "xFunctionality"
		' Range 0 to 100 bounds the stored functionality value; anything that matches no Schem
		' case falls to Case Else and disallows the part.
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0

		'xAllowFunctionality
		xAllowFunctionality.Name = "xAllowFunctionality"
		xAllowFunctionality.Value = False

		'xActuator
		xActuator.Name = "xActuator"
		' Integer interface fields here use a Min of 0 and a small Max (4 or 2) and default to 0,
		' except xTopPort, which defaults to its Max.
		xActuator.Max = 4
		xActuator.Min = 0
		xActuator.Value = 0

		'xMPCFlowDirection
		xMPCFlowDirection.Name = "xMPCFlowDirection"
		' Bounded to 0 to 2 and overwritten in the handler only when FlowDirection is exactly
		' "Upstream" or "Downstream".
		xMPCFlowDirection.Max = 2
		xMPCFlowDirection.Min = 0
		xMPCFlowDirection.Value = 0

		'xNormallyOpen
		xNormallyOpen.Name = "xNormallyOpen"
		xNormallyOpen.Value = False

		'xCommonPort
		xCommonPort.Name = "xCommonPort"
		' The common and control ports keep their 0 defaults; nothing in this class changes them.
		xCommonPort.Max = 2
		xCommonPort.Min = 0
		xCommonPort.Value = 0

		'xControlPort
		xControlPort.Name = "xControlPort"
		xControlPort.Max = 2
		xControlPort.Min = 0
		xControlPort.Value = 0

		'xTitle
		xTitle.Name = "xTitle"
		xTitle.Value = "Back Pressure Regulator"

		'xSymbolName
		xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "BackPressureRegulator"

		'xAdapterID
		xAdapterID.Name = "xAdapterID"
		xAdapterID.Value = ""

		'xIsControlComponent
		xIsControlComponent.Name = "xIsControlComponent"
		xIsControlComponent.Value = False

		'xIOFitting
		xIOFitting.Name = "xIOFitting"
		xIOFitting.Max = 4
		xIOFitting.Min = 0
		xIOFitting.Value = 0

		'xTopPort
		xTopPort.Name = "xTopPort"
		' Default 2 holds until the first child change, when the FlowDirection Select replaces it
		' with TopPortType.Center or TopPortType.Side.
		xTopPort.Max = 2
		xTopPort.Min = 0
		xTopPort.Value = 2

		'xSWName
		xSWName.Name = "xSWName"
		' These fixed names and numbers are not touched by any handler, so they stay constant for
		' every configuration of this part.
		xSWName.Value = "Regulator.sldasm"

		'xACADName
		xACADName.Name = "xACADName"
		xACADName.Value = "BackPressureRegulator"

		'xPathName
		xPathName.Name = "xPathName"
		xPathName.Value = "RegulatorPartPath"

		'xWeight
		xWeight.Name = "xWeight"
		' Weight, volume and Cv are constants here; xCv at 0.1 matches the "0.10 Cv" text appended
		' to the description.
		xWeight.Value = 0.3

		'xVolume
		xVolume.Name = "xVolume"
		xVolume.Value = 0.16

		'xCv
		xCv.Name = "xCv"
		xCv.Value = 0.1
		InterfaceFieldsGroup.Name = "InterfaceFieldsGroup"

		'OptionsGroup
		OptionsGroup.LocalizedCaptions.Add(New LanguageTag("Options", "eng"))

		'FlowDirection
		Item = New Engine.XComboBoxItem(Me.FlowDirection, "Upstream", "arrow_up_blue.png")
		' The second item; with LimitToList True, only "Upstream" and "Downstream" are accepted
		' values.
		Item = New Engine.XComboBoxItem(Me.FlowDirection, "Downstream", "arrow_down_blue.png")
		FlowDirection.Name = "FlowDirection"
		FlowDirection.LocalizedCaptions.Add(New LanguageTag("Flow Direction", "eng"))
		' The list limit keeps the value to one of the two item texts, which is what lets the
		' later Select cover both cases.
		FlowDirection.LimitToList = True
		FlowDirection.UseCustomCaption = True
		' Starts as "Upstream" and is then forced to "Downstream" for bottom-type functionality on
		' the first child change.
		FlowDirection.Value = "Upstream"

		'PressureControlRange
		Item = New Engine.XComboBoxItem(Me.PressureControlRange, "0 to 10 psig (0 to 0.68 bar)", "")
		' The ranges run from 10 to 250 psig, and each one maps in order to the letters C through
		' G in the part number.
		Item = New Engine.XComboBoxItem(Me.PressureControlRange, "0 to 25 psig (0 to 1.7 bar)", "")
		Item = New Engine.XComboBoxItem(Me.PressureControlRange, "0 to 50 psig (0 to 3.4 bar)", "")
		Item = New Engine.XComboBoxItem(Me.PressureControlRange, "0 to 100 psig (0 to 6.8 bar)", "")
		Item = New Engine.XComboBoxItem(Me.PressureControlRange, "0 to 250 psig (0 to 17.2 bar)", "")
		PressureControlRange.Name = "PressureControlRange"
		PressureControlRange.LocalizedCaptions.Add(New LanguageTag("Pressure Control Range", "eng"))
		PressureControlRange.LimitToList = True
		PressureControlRange.UseCustomCaption = True
		' Default equals the first item's text exactly, so the initial build appends "C".
		PressureControlRange.Value = "0 to 10 psig (0 to 0.68 bar)"

		'SealMaterial
		Item = New Engine.XComboBoxItem(Me.SealMaterial, "FKM", "")
		' The second seal choice is the one the Else branch encodes as "B".
		Item = New Engine.XComboBoxItem(Me.SealMaterial, "Kalrez", "")
		SealMaterial.Name = "SealMaterial"
		SealMaterial.LocalizedDescriptions.Add(New LanguageTag("Select a material for the seal. ", "eng"))
		SealMaterial.LocalizedCaptions.Add(New LanguageTag("Seal Material", "eng"))
		SealMaterial.LimitToList = True
		SealMaterial.UseCustomCaption = True
		' Default "FKM" gives part-number code "A".
		SealMaterial.Value = "FKM"

		'xPN
		xPN.Enabled = False
		' Disabled at startup because IsCustom defaults to False, matching the enablement rule
		' applied in the handler.
		xPN.Name = "xPN"
		xPN.LocalizedCaptions.Add(New LanguageTag("PN", "eng"))
		xPN.UseCustomCaption = True
		xPN.Value = ""

		'xDescription
		xDescription.Enabled = False
		' Same initial disabled state as xPN; it is re-enabled only while IsCustom is True.
		xDescription.Name = "xDescription"
		xDescription.LocalizedCaptions.Add(New LanguageTag("Description", "eng"))
		xDescription.UseCustomCaption = True
		xDescription.Value = ""

		'xSupplier
		xSupplier.Enabled = False
		' Starts disabled with a supplier already filled in; custom mode clears it for the user to
		' type.
		xSupplier.Name = "xSupplier"
		xSupplier.LocalizedDescriptions.Add(New LanguageTag("The supplier of the component", "eng"))
		xSupplier.LocalizedCaptions.Add(New LanguageTag("Supplier", "eng"))
		xSupplier.UseCustomCaption = True
		' This default is written again on every non-custom rebuild, so a value typed here in
		' custom mode is overwritten once IsCustom is turned off.
		xSupplier.Value = "SWAGELOK"

		'IsCustom
		IsCustom.Name = "IsCustom"
		IsCustom.LocalizedDescriptions.Add(New LanguageTag("Select to enter a custom 3rd party Back Pressure Regulator", "eng"))
		IsCustom.LocalizedCaptions.Add(New LanguageTag("Custom", "eng"))
		' A value-change script is also attached to IsCustom as encoded code, alongside the
		' compiled handler added below.
		IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg0K"
		IsCustom.UseCustomCaption = True
		IsCustom.Value = False
		OptionsGroup.UseCustomCaption = True
		OptionsGroup.Name = "OptionsGroup"
		' Handlers are attached after every default is set, so the default assignments above run
		' before any handler is attached.
		AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
		AddHandler XPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
		AddHandler OnCodify, AddressOf Me_OnCodify
		' Every child change recomputes the whole derived state in Me_OnChildValueChanged.
		AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged
		' Cleared only after all fields, defaults and handlers are in place.
		Me.Initializing = False
	End Sub

	''' <summary>
	''' Clears the generated values when the user switches to custom entry, so a leftover generated
	''' part number is not kept as the custom one. Switching back to False does nothing here; the
	''' next child-change pass rebuilds the values instead.
	''' </summary>
	Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
		' Only the transition to True is handled; OldValue and NewValue are not read.
		If IsCustom.Value = True Then

			' Empty strings give the user blank part number, description and supplier fields to
			' fill in.
			xPN.Value = ""
			xDescription.Value = ""
			xSupplier.Value = ""
		End If
	End Sub

	''' <summary>
	''' Empty page-load hook with no behaviour.
	''' </summary>
	Public Sub xPageOptions_OnLoadPage()
	End Sub

	''' <summary>
	''' Empty codify hook with no behaviour.
	''' </summary>
	Public Sub Me_OnCodify()
	End Sub

	''' <summary>
	''' Recomputes all derived state in a fixed order: the allowed flag from functionality, then the
	''' enabled flow directions, then the interface flow direction and top port, then visibility,
	''' then the part number and description. The sender, changedField, oldValue and newValue
	''' arguments are not read; everything comes from the current field values. Flow direction is
	''' forced before it is read, so the interface values always reflect the forced choice.
	''' </summary>
	Public Sub Me_OnChildValueChanged(ByVal sender As Engine.ConfiguratorProject, ByVal changedField As Engine.IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
		'Set AllowFunctionality now that Functionality has been set
		Select Case xFunctionality.ValueAsType
			' Bow, T and Iso functionalities set the flag True; every other listed Schem value,
			' and Case Else, sets it False.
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
			' An empty position is never allowed.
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
			' The three purge cases set the flag False, yet the port-configuration step below
			' still appends the 3-port code when Utils.IsPurge is true.
			Case Schem.PurgeLeft '3-port is in the catalogue but it's never used
				xAllowFunctionality.Value = False
			Case Schem.PurgeRight '3-port is in the catalogue but it's never used
				xAllowFunctionality.Value = False
			Case Schem.PurgeThru '3-port is in the catalogue but it's never used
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
			' Any value not listed, including out-of-range integers, leaves the part disallowed.
			Case Else
				xAllowFunctionality.Value = False
		End Select

		'because back pressure regulator is directional, we must make sure the direction works with the functionality
		'back pressure regulator comes in on the side port, so a bottom t type functionality would need to be flowing ups
		If Utils.IsTBot(xFunctionality.Value) or Utils.IsBowBot(xFunctionality.Value) Then
			' When Utils.IsTBot or Utils.IsBowBot is true, the value is forced before the list
			' items are toggled, so the selection never rests on the disabled "Upstream" item.
			FlowDirection.Value = "Downstream"
				
			' Disabling the opposite item stops the user from reselecting it while this
			' functionality is active.
			FlowDirection.GetValueListItem("Upstream").IsEnabled = False
			FlowDirection.GetValueListItem("Downstream").IsEnabled = True

		ElseIf Utils.IsTTop(xFunctionality.Value) or Utils.IsBowTop(xFunctionality.Value) Then
			' The top-type branch mirrors the bottom one, forcing "Upstream" and disabling
			' "Downstream".
			FlowDirection.Value = "Upstream"

			FlowDirection.GetValueListItem("Upstream").IsEnabled = True
			FlowDirection.GetValueListItem("Downstream").IsEnabled = False
		Else
			' For any other functionality, both items are re-enabled, undoing a restriction left
			' by an earlier bottom or top choice while keeping the current selection.
			FlowDirection.GetValueListItem("Upstream").IsEnabled = True
			FlowDirection.GetValueListItem("Downstream").IsEnabled = True
		End If


		'set the interface flow direction and top port
		Select Case Me.FlowDirection.ValueAsType
			' Upstream gives ArrowUp with a Center top port. For example, with TTop functionality
			' the branch above forces "Upstream", so xTopPort becomes Center.
			Case "Upstream"
				Me.xMPCFlowDirection.Value = MPCFlowDirection.ArrowUp
				'back pressure regulator is always side in, center out
				xTopPort.Value = TopPortType.Center
			Case "Downstream"
				' Downstream gives ArrowDown with a Side top port; if FlowDirection matches
				' neither text, both interface fields keep their previous values.
				Me.xMPCFlowDirection.Value = MPCFlowDirection.ArrowDown
				'back pressure regulator is always side in, center out
				xTopPort.Value = TopPortType.Side
		End Select



		'Set Custom Visibility
		PressureControlRange.Visible = Not IsCustom.Value
		' Catalogue options are hidden in custom mode because they no longer feed the part number.
		SealMaterial.Visible = Not IsCustom.Value
		' The generated fields are editable only in custom mode, which is the inverse of the
		' visibility rule above.
		xPN.Enabled = IsCustom.Value
		xDescription.Enabled = IsCustom.Value
		xSupplier.Enabled = IsCustom.Value

		' In custom mode the whole block is skipped, so user-typed part number, description and
		' supplier survive every later child change.
		If IsCustom.Value = False Then 
	
			'determine PN & Descritpion
			xDescription.Value = "BACK-PRESSURE REGULATOR, KCB SERIES"
			' Both strings are reset before appending, so repeated passes never accumulate
			' segments. Defaults trace to part number "KCB1C07MA4P1-0000" and description
			' "BACK-PRESSURE REGULATOR, KCB SERIES, 316 SS, 0 to 10 psig (0 to 0.68 bar), 2 PORT,
			' MPC, FKM, 0.10 Cv".
			xPN.Value = "KCB"
	
			'4 BODY MATERIAL
			'------------------------
			xPN.Value += "1"  '316 SS
			' The body material is fixed, so this segment and its text never vary.
			xDescription.Value += ", 316 SS"
			' The supplier is restored on every non-custom pass, replacing whatever was cleared or
			' typed in custom mode.
			xSupplier.Value = "SWAGELOK"
	
			'5 PRESSURE CONTROL RANGE
			'-------------------------------
			Select Case PressureControlRange.ValueAsType
				' Exact-match labels. For example, "0 to 50 psig (0 to 3.4 bar)" appends "E",
				' making the part number so far "KCB1E".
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
				
				Case Else
					' On an unmatched range a message box is shown and no letter is appended, and
					' the steps after the Select still run.
					MsgBox("Unrecognized Range: " + PressureControlRange.Value)
			End Select
	
			' The full range text, including both psig and bar, is appended verbatim to the
			' description.
			xDescription.Value += ", " + PressureControlRange.Value
		
		
		
	
			'6 MAXIMUM INLET PRESSURE
			'-------------------------------
			xPN.Value += "0"
	
	
			'7 PORT CONFIGURATION
			'----------------------
			If Utils.IsPurge( xFunctionality.Value) Then
				'must be a 3 port
				xPN.Value += "8"
				' When Utils.IsPurge is true, the segment is "8" and the text is "3 PORT";
				' otherwise it is "7" and "2 PORT".
				xDescription.Value += ", 3 PORT"
			Else '2 port
				' The 2-port case is the default for every non-purge functionality, including ones
				' whose allowed flag is False.
				xPN.Value += "7"
				xDescription.Value += ", 2 PORT"
			End If
		
		
	
			'8 PORTS
			'--------------------------
			xPN.Value += "M"
			' The port style segment is constant, as are segments 10 through 16 except for the
			' seal letter.
			xDescription.Value += ", MPC"
	
	
			'9 SEAL MATERIAL
			'-----------------------------
			If SealMaterial.Value = "FKM" Then
				' Only the exact text "FKM" gives "A"; any other value appends "B" and "KALREZ".
				xPN.Value += "A"
				xDescription.Value += ", FKM"
			Else
				' The alternative seal choice and any unexpected value both reach this branch.
				xPN.Value += "B"
				xDescription.Value += ", KALREZ"
			End If
	
	
			'10 FLOW COEFFICIENT
			'-----------------------------
			xPN.Value += "4"
			' Flow coefficient text is fixed and agrees with the constant xCv value; segments 11
			' to 16 then append "P", "1", "-0", "0", "0" and "0", with no description text.
			xDescription.Value += ", 0.10 Cv"
		
		
	
	
			'11 SENSING MECHANISM
			'-----------------------------
			xPN.Value += "P"
		
			'12 HANDLE
			'-----------------------------
			xPN.Value += "1"
	
			'13 ISOLATION VALVES
			'-----------------------------
			xPN.Value += "-0"
	
			'14 CYLINDER CONNECTIONS
			'-----------------------------
			xPN.Value += "0"
	
			'15 GAUGES
			'-----------------------------
			xPN.Value += "0"
	
			'16 OPTIONS
			'-----------------------------
			xPN.Value += "0"
	
		End If
	End Sub

	''' <summary>
	''' Handler for OnUpdateSQLs with an empty body, so the event causes no changes here.
	''' </summary>
	Private Sub Me_UpdateReferencedFields() Handles Me.OnUpdateSQLs

	End Sub

End Class
