Imports Engine
Imports System.IO
Imports CalsaNexInterfaces

''' <summary>
''' The class that implements the user interface and the business
''' logic of the configurator.
''' </summary>
Public Class AdapterClass
  Inherits Engine.ConfiguratorProject

  ' PAGES


  Public WithEvents xPageOptions As ConfiguratorPage

	''' <summary>
	''' Rendered page bound to xPageOptions; the constructor builds it from that page and nothing
	''' else in this class reads it.
	''' </summary>
	Public WithEvents xPageOptionsControl As XPage


  ' GROUPS

  Public WithEvents InterfaceFields As ConfiguratorGroup

  ' FIELDS

  Public WithEvents xFunctionality As IntegerField

  ''' <summary>
  ''' Written only by Me_OnChildValueChanged. It is True for the xFunctionality values that handler
  ''' lists as allowed. It is False for every other value, including any that no Case names.
  ''' </summary>
  Public WithEvents xAllowFunctionality As BooleanField

  ''' <summary>
  ''' Has a range of 0 to 4 and a default of 0. Nothing in this class reads or writes it after
  ''' construction.
  ''' </summary>
  Public WithEvents xActuator As IntegerField

  ''' <summary>
  ''' Text box bound to xActuator. Its group is hidden, so the user never sees it.
  ''' </summary>
  Public WithEvents xActuatorControl As XTextBox

  ''' <summary>
  ''' Has a range of 0 to 2 and a default of 0. The change handler does not use it.
  ''' </summary>
  Public WithEvents xMPCFlowDirection As IntegerField

  ''' <summary>
  ''' Text box bound to xMPCFlowDirection, inside the hidden InterfaceFields group.
  ''' </summary>
  Public WithEvents xMPCFlowDirectionControl As XTextBox

  ''' <summary>
  ''' Default is False. Nothing in this class reads it or changes it later.
  ''' </summary>
  Public WithEvents xNormallyOpen As BooleanField

  ''' <summary>
  ''' Has a range of 0 to 2 and a default of 0. It is only declared and defaulted here.
  ''' </summary>
  Public WithEvents xCommonPort As IntegerField

  ''' <summary>
  ''' Has a range of 0 to 2 and a default of 0. Like xCommonPort, it is only declared and defaulted
  ''' here.
  ''' </summary>
  Public WithEvents xControlPort As IntegerField

  ''' <summary>
  ''' Defaults to "Adapter", the same text as xSymbolName. Nothing in this class changes either one.
  ''' </summary>
  Public WithEvents xTitle As TextField

  ''' <summary>
  ''' Text box bound to xTitle, inside the hidden group.
  ''' </summary>
  Public WithEvents xTitleControl As XTextBox

  Public WithEvents xSymbolName As TextField

  ''' <summary>
  ''' Text box bound to xSymbolName, inside the hidden group.
  ''' </summary>
  Public WithEvents xSymbolNameControl As XTextBox

  ''' <summary>
  ''' Default is False. The change handler does not touch it.
  ''' </summary>
  Public WithEvents xIsControlComponent As BooleanField

  ''' <summary>
  ''' Has a range of 0 to 4 and a default of 0. It is only declared and defaulted here.
  ''' </summary>
  Public WithEvents xIOFitting As IntegerField

  ''' <summary>
  ''' Has a range of 0 to 2 and a default of 0. It is only declared and defaulted here.
  ''' </summary>
  Public WithEvents xTopPort As IntegerField

  ''' <summary>
  ''' Starts empty. No code in this class assigns it after construction.
  ''' </summary>
  Public WithEvents xAdapterID As TextField

  ''' <summary>
  ''' Filled by the change handler with the assembly file name that belongs to the chosen fitting.
  ''' It stays empty until a change runs with a fitting text the handler recognises.
  ''' </summary>
  Public WithEvents xSWName As TextField

  ''' <summary>
  ''' Set by the change handler to one of two fixed names. The choice depends only on whether
  ''' Utils.IsEnd is True for xFunctionality.
  ''' </summary>
  Public WithEvents xACADName As TextField

  ''' <summary>
  ''' Key chosen per fitting by the change handler. Several fittings share one key, for example the
  ''' 1/8 in. and 3 mm tube fittings.
  ''' </summary>
  Public WithEvents xPathName As TextField

  ''' <summary>
  ''' Per-fitting constant from the change handler. It is 0 until the handler first matches a
  ''' fitting.
  ''' </summary>
  Public WithEvents xVolume As DoubleField

  ''' <summary>
  ''' Per-fitting constant from the change handler. It is 0 until the handler first matches a
  ''' fitting.
  ''' </summary>
  Public WithEvents xWeight As DoubleField

  ''' <summary>
  ''' The change handler sets it to 0.1 for every fitting it recognises. It stays 0 before that.
  ''' </summary>
  Public WithEvents xCv As DoubleField

  ''' <summary>
  ''' Visible group holding the one user choice, TubeFitting, and the read-only results derived from
  ''' it.
  ''' </summary>
  Public WithEvents OptionsGroup As ConfiguratorGroup

  ''' <summary>
  ''' The only input the user edits on this page. Its text selects the part number, the model names
  ''' and the physical values in the change handler.
  ''' </summary>
  Public WithEvents TubeFitting As TextField

  ''' <summary>
  ''' Drop-down for TubeFitting. Its eight entries are built in the constructor.
  ''' </summary>
  Public WithEvents TubeFittingControl As XComboBox

  ''' <summary>
  ''' Part number built from the port count and the fitting. The user cannot edit it, because the
  ''' constructor disables the field.
  ''' </summary>
  Public WithEvents xPN As TextField

  Public WithEvents xPNControl As XTextBox

  ''' <summary>
  ''' Description that the change handler rebuilds from scratch on every change.
  ''' </summary>
  Public WithEvents xDescription As TextField

  ''' <summary>
  ''' Multiline box that shows xDescription. It is disabled like xPN.
  ''' </summary>
  Public WithEvents xDescriptionControl As XMultilineTextBox

  ''' <summary>
  ''' Hidden supplier field. The change handler reassigns it the same text it gets as its default.
  ''' </summary>
  Public WithEvents xSupplier As TextField


	''' <summary>
	''' Builds the page, group, field and control tree, then sets captions, ranges and defaults, and
	''' only then wires the handlers. Each child constructor takes its parent object, so parents
	''' must be created first. A field created before its group would be handed Nothing as its
	''' parent.
	''' </summary>
	Public Sub New(ByVal parentConfigurator As Engine.ConfiguratorProject, ByVal path As String, ByVal owningApp As Engine.FileExtensions.KBAppEnum, ByVal name As String)
		MyBase.New(parentConfigurator, path, owningApp, name)
		' Page first: both groups below take xPageOptions as their parent.
		Me.xPageOptions = New Engine.ConfiguratorPage(Me, "xPageOptions")
		Me.xPageOptionsControl = New Engine.XPage(Me.xPageOptions)
		Me.InterfaceFields = New Engine.ConfiguratorGroup(Me.xPageOptions, "InterfaceFields")
		' Hidden interface fields all hang from InterfaceFields, so hiding that one group hides
		' them all.
		Me.xFunctionality = New Engine.IntegerField(Me.InterfaceFields, "xFunctionality")
		Me.xAllowFunctionality = New Engine.BooleanField(Me.InterfaceFields, "xAllowFunctionality")
		Me.xActuator = New Engine.IntegerField(Me.InterfaceFields, "xActuator")
		Me.xActuatorControl = New Engine.XTextBox(Me.xActuator)
		Me.xMPCFlowDirection = New Engine.IntegerField(Me.InterfaceFields, "xMPCFlowDirection")
		Me.xMPCFlowDirectionControl = New Engine.XTextBox(Me.xMPCFlowDirection)
		Me.xNormallyOpen = New Engine.BooleanField(Me.InterfaceFields, "xNormallyOpen")
		Me.xCommonPort = New Engine.IntegerField(Me.InterfaceFields, "xCommonPort")
		Me.xControlPort = New Engine.IntegerField(Me.InterfaceFields, "xControlPort")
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
		Me.xVolume = New Engine.DoubleField(Me.InterfaceFields, "xVolume")
		Me.xWeight = New Engine.DoubleField(Me.InterfaceFields, "xWeight")
		Me.xCv = New Engine.DoubleField(Me.InterfaceFields, "xCv")
		' Second group on the same page. It holds the visible options.
		Me.OptionsGroup = New Engine.ConfiguratorGroup(Me.xPageOptions, "OptionsGroup")
		Me.TubeFitting = New Engine.TextField(Me.OptionsGroup, "TubeFitting")
		Me.TubeFittingControl = New Engine.XComboBox(Me.TubeFitting)
		Me.xPN = New Engine.TextField(Me.OptionsGroup, "xPN")
		Me.xPNControl = New Engine.XTextBox(Me.xPN)
		Me.xDescription = New Engine.TextField(Me.OptionsGroup, "xDescription")
		Me.xDescriptionControl = New Engine.XMultilineTextBox(Me.xDescription)
		Me.xSupplier = New Engine.TextField(Me.OptionsGroup, "xSupplier")
		' Caption and description tags are declared together here and assigned further down. Each
		' is named after the field it belongs to and whether it is its caption or description.
		Dim tubeFittingCaption As Engine.LanguageTag
		Dim xDescriptionCaption As Engine.LanguageTag
		Dim xDescriptionDescription As Engine.LanguageTag
		Dim xPNCaption As Engine.LanguageTag
		Dim xPNDescription As Engine.LanguageTag
		Dim xPageOptionsDescription As Engine.LanguageTag
		Dim tubeFittingDescription As Engine.LanguageTag
		Dim xSupplierDescription As Engine.LanguageTag
		Dim optionsGroupCaption As Engine.LanguageTag
		Dim xPageOptionsCaption As Engine.LanguageTag
		Dim xSupplierCaption As Engine.LanguageTag
		' Adds an imports entry naming the same interface namespace this file imports.
		Dim importItem As Engine.StringClass = New Engine.StringClass("CalsaNexInterfaces")
		Me.Imports.Add(importItem)
		' Stored as encoded text on the project. Nothing in this class reads the text, and it is
		' not tied to the compiled handler methods below.
		Me.EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
		' The path begins with the placeholder token exactly as written; this code does not expand
		' it.
		Dim assemblyPathItem As Engine.StringClass = New Engine.StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
		Me.ReferencedAssemblyPaths.Add(assemblyPathItem)
		' Encoded handler text kept as a property value. Editing Me_OnChildValueChanged does not
		' change this string.
		Me.EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd0JvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RJbmxpbmVFbmQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Eb3duVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRW5kVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5JT0Rvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT0xlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9VcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklzbw0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uSXNvVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVGhydVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIEVsc2UNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQpFbmQgU2VsZWN0DQoNCg0KeERlc2NyaXB0aW9uLlZhbHVlID0gIlNVUkZBQ0UgTU9VTlQgQURBUFRFUiINCg0KJ2lmIHRoaXMgaXMgYSBvbmUgcG9ydA0KSWYgVXRpbHMuSXNFbmQoeEZ1bmN0aW9uYWxpdHkuVmFsdWUpIFRoZW4NCgl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgMS1QT1JUIg0KCVNlbGVjdCBDYXNlIFR1YmVGaXR0aW5nLlZhbHVlQXNUZXh0DQoJCUNhc2UgIlNXQUdFTE9LIFRVQkUgRklUVElORyAxLzggaW4uIg0KCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1ETS0xLVMyIgkJCQ0KCQlDYXNlICJTV0FHRUxPSyBUVUJFIEZJVFRJTkcgMS80IGluLiINCgkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtRE0tMS1TNCIJCQkNCgkJQ2FzZSAiU1dBR0VMT0sgVFVCRSBGSVRUSU5HIDMgbW0iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTEtUzNNTSIJCQkNCgkJQ2FzZSAiU1dBR0VMT0sgVFVCRSBGSVRUSU5HIDYgbW0iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTEtUzZNTSIJCQkNCgkJQ2FzZSAiRkVNQUxFIE5QVCAxLzggaW4uIg0KCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1ETS0xLUYyIgkJCQ0KCQlDYXNlICJGRU1BTEUgTlBUIDEvNCBpbi4iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTEtRjQiCQkJDQoJCUNhc2UgIlRVQkUgU1RVQiAxLzQgeCAwLjAzNSBpbi4iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTEtVDQiCQkJDQoJCUNhc2UgIlRVQkUgU1RVQiA2IHggMS4wIG1tIg0KCQkJeFBOLlZhbHVlID0gIlNTLU1QQy1ETS0xLVQ2TU0iCQkJDQoJRW5kIFNlbGVjdA0KDQpFbHNlICdpdCBpcyBhIDIgcG9ydA0KCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCAyLVBPUlQiDQoJU2VsZWN0IENhc2UgVHViZUZpdHRpbmcuVmFsdWVBc1RleHQNCgkJQ2FzZSAiU1dBR0VMT0sgVFVCRSBGSVRUSU5HIDEvOCBpbi4iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTItUzIiDQoJCQkNCgkJQ2FzZSAiU1dBR0VMT0sgVFVCRSBGSVRUSU5HIDEvNCBpbi4iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTItUzQiDQoJCQkNCgkJQ2FzZSAiU1dBR0VMT0sgVFVCRSBGSVRUSU5HIDMgbW0iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTItUzNNTSINCgkJCQ0KCQlDYXNlICJTV0FHRUxPSyBUVUJFIEZJVFRJTkcgNiBtbSINCgkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtRE0tMi1TNk1NIg0KCQkJDQoJCUNhc2UgIkZFTUFMRSBOUFQgMS84IGluLiINCgkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtRE0tMi1GMiINCgkJCQ0KCQlDYXNlICJGRU1BTEUgTlBUIDEvNCBpbi4iDQoJCQl4UE4uVmFsdWUgPSAiU1MtTVBDLURNLTItRjQiDQoJCQkNCgkJQ2FzZSAiVFVCRSBTVFVCIDEvNCB4IDAuMDM1IGluLiINCgkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtRE0tMi1UNCINCgkJCQ0KCQlDYXNlICJUVUJFIFNUVUIgNiB4IDEuMCBtbSINCgkJCXhQTi5WYWx1ZSA9ICJTUy1NUEMtRE0tMi1UNk1NIg0KCUVuZCBTZWxlY3QNCkVuZCBJZg0KDQp4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgIiArIFR1YmVGaXR0aW5nLlZhbHVlQXNUZXh0DQp4U3VwcGxpZXIuVmFsdWUgPSAiU1dBR0VMT0siDQoNCg0KJ1NldCBQYXRoIE5hbWUNClNlbGVjdCBDYXNlIFR1YmVGaXR0aW5nLlZhbHVlQXNUZXh0DQoJQ2FzZSAiU1dBR0VMT0sgVFVCRSBGSVRUSU5HIDEvOCBpbi4iDQoJCXhQYXRoTmFtZS5WYWx1ZSA9ICJBZGFwdGVyMDEyNUZpdHRpbmdQYXJ0UGF0aCINCgkJeFNXTmFtZS5WYWx1ZSA9ICJBZGFwdGVyUzIuc2xkYXNtIg0KCQl4V2VpZ2h0LlZhbHVlID0gMC4yMzANCgkJeFZvbHVtZS5WYWx1ZSA9IDAuMDA0CQkNCgkJeEN2LlZhbHVlID0gMC4xMA0KCUNhc2UgIlNXQUdFTE9LIFRVQkUgRklUVElORyAxLzQgaW4uIg0KCQl4UGF0aE5hbWUuVmFsdWUgPSAiQWRhcHRlcjAyNTBGaXR0aW5nUGFydFBhdGgiDQoJCXhTV05hbWUuVmFsdWUgPSAiQWRhcHRlclM0LnNsZGFzbSINCgkJeFdlaWdodC5WYWx1ZSA9IDAuMjYwDQoJCXhWb2x1bWUuVmFsdWUgPSAwLjAxMAkJDQoJCXhDdi5WYWx1ZSA9IDAuMTANCglDYXNlICJTV0FHRUxPSyBUVUJFIEZJVFRJTkcgMyBtbSINCgkJeFBhdGhOYW1lLlZhbHVlID0gIkFkYXB0ZXIwMTI1Rml0dGluZ1BhcnRQYXRoIg0KCQl4U1dOYW1lLlZhbHVlID0gIkFkYXB0ZXJTMi5zbGRhc20iDQoJCXhXZWlnaHQuVmFsdWUgPSAwLjIzMA0KCQl4Vm9sdW1lLlZhbHVlID0gMC4wMDQJCQ0KCQl4Q3YuVmFsdWUgPSAwLjEwDQoJQ2FzZSAiU1dBR0VMT0sgVFVCRSBGSVRUSU5HIDYgbW0iDQoJCXhQYXRoTmFtZS5WYWx1ZSA9ICJBZGFwdGVyMDI1MEZpdHRpbmdQYXJ0UGF0aCINCgkJeFNXTmFtZS5WYWx1ZSA9ICJBZGFwdGVyUzQuc2xkYXNtIg0KCQl4V2VpZ2h0LlZhbHVlID0gMC4yNjANCgkJeFZvbHVtZS5WYWx1ZSA9IDAuMDEwCQkNCgkJeEN2LlZhbHVlID0gMC4xMA0KCUNhc2UgIkZFTUFMRSBOUFQgMS84IGluLiINCgkJeFBhdGhOYW1lLlZhbHVlID0gIkFkYXB0ZXJGZW1hbGVOUFRQYXJ0UGF0aCINCgkJeFNXTmFtZS5WYWx1ZSA9ICJBZGFwdGVyRjIuc2xkYXNtIg0KCQl4V2VpZ2h0LlZhbHVlID0gMDMwMA0KCQl4Vm9sdW1lLlZhbHVlID0gMC4wMTgJCQ0KCQl4Q3YuVmFsdWUgPSAwLjEwDQoJQ2FzZSAiRkVNQUxFIE5QVCAxLzQgaW4uIg0KCQl4UGF0aE5hbWUuVmFsdWUgPSAiQWRhcHRlckZlbWFsZU5QVFBhcnRQYXRoIg0KCQl4U1dOYW1lLlZhbHVlID0gIkFkYXB0ZXJGNC5zbGRhc20iDQoJCXhXZWlnaHQuVmFsdWUgPSAwLjI4MA0KCQl4Vm9sdW1lLlZhbHVlID0gMC4wMzgJCQ0KCQl4Q3YuVmFsdWUgPSAwLjEwDQoJQ2FzZSAiVFVCRSBTVFVCIDEvNCB4IDAuMDM1IGluLiINCgkJeFBhdGhOYW1lLlZhbHVlID0gIkFkYXB0ZXJUdWJlUGFydFBhdGgiDQoJCXhTV05hbWUuVmFsdWUgPSAiQWRhcHRlclQ0LnNsZGFzbSINCgkJeFdlaWdodC5WYWx1ZSA9IDAuMjYwDQoJCXhWb2x1bWUuVmFsdWUgPSAwLjAzMAkJDQoJCXhDdi5WYWx1ZSA9IDAuMTANCglDYXNlICJUVUJFIFNUVUIgNiB4IDEuMCBtbSINCgkJeFBhdGhOYW1lLlZhbHVlID0gIkFkYXB0ZXJUdWJlUGFydFBhdGgiDQoJCXhTV05hbWUuVmFsdWUgPSAiQWRhcHRlclQ0LnNsZGFzbSINCgkJeFdlaWdodC5WYWx1ZSA9IDAuMjYwDQoJCXhWb2x1bWUuVmFsdWUgPSAwLjAzMAkJDQoJCXhDdi5WYWx1ZSA9IDAuMTANCkVuZCBTZWxlY3QNCg0KDQonU2V0IEFDQUQgTmFtZQ0KSWYgVXRpbHMuSXNFbmQoeEZ1bmN0aW9uYWxpdHkuVmFsdWUpIFRoZW4gJzEgcG9ydA0KCU1lLnhBQ0FETmFtZS5WYWx1ZSA9ICJBZGFwdGVyMVBvcnQiDQplbHNlICcyIHBvcnQNCglNZS54QUNBRE5hbWUuVmFsdWUgPSAiQWRhcHRlcjJQb3J0Ig0KRW5kIElmDQo="
		' Encoded codify text, separate from the empty Me_OnCodify method below.
		Me.EncodedOnCodifyCode = "DQoNCg=="
		' With xPageOptions.NextPageName set to FinishPage further down, this gives the page order
		' properties, then options, then finish.
		Me.PropertiesPage.NextPageName = "xPageOptions"
		Me.PropertiesPage.IconFilename = "PROPERTY_32x32.png"
		Me.ConfigurationCode.Value = ""
		Me.Author.Value = ""
		Me.Description.Value = ""
		' Customer selection starts on the custom entry, and every customer detail field is empty.
		Me.CustomerSelection.Value = "Custom..."
		Me.Customer.Value = ""
		Me.CustomerID.Value = ""
		Me.CustomerAddress.Value = ""
		Me.CustomerPhoneNumber.Value = ""
		Me.Note.Value = ""
		Me.FinishPage.IconFilename = "GREEN_CHECK_32.png"
		Me.PathToResults.Value = ""
		' Setting this to True asks for a folder per configuration. The engine decides what that
		' folder holds.
		Me.CreateConfigurationFolder.Value = True
		xPageOptionsCaption = New Engine.LanguageTag("Adapter Options", "eng")
		Me.xPageOptions.LocalizedCaptions.Add(xPageOptionsCaption)
		xPageOptionsDescription = New Engine.LanguageTag("Surface mount adapter designed with a vertical port on top of the adapter available with Belvotra tube fitting, female NPT, or tube stub connections.", "eng")
		Me.xPageOptions.LocalizedDescriptions.Add(xPageOptionsDescription)
		Me.xPageOptions.UseCustomCaption = True
		Me.xPageOptions.Name = "xPageOptions"
		' Encoded load-page text, apart from the empty xPageOptions_OnLoadPage method.
		Me.xPageOptions.EncodedOnLoadPageCode = "DQo="
		Me.xPageOptions.NextPageName = "FinishPage"
		' Position of this page in the engine's page sequence.
		Me.xPageOptions.Index = 2
		' Hides the whole InterfaceFields group. Its fields still hold values and are still
		' written by the change handler.
		Me.InterfaceFields.Visible = False
		Me.xFunctionality.Name = "xFunctionality"
		' xFunctionality may hold 0 to 100 and starts at 0. The same value drives both the allow
		' flag and the one-port or two-port branches.
		Me.xFunctionality.Max = 100.0
		Me.xFunctionality.Min = 0.0
		Me.xFunctionality.Value = 0
		Me.xAllowFunctionality.Name = "xAllowFunctionality"
		Me.xAllowFunctionality.Value = False
		Me.xActuator.Name = "xActuator"
		Me.xActuator.Max = 4.0
		Me.xActuator.Min = 0.0
		Me.xActuator.Value = 0
		Me.xMPCFlowDirection.Name = "xMPCFlowDirection"
		Me.xMPCFlowDirection.Max = 2.0
		Me.xMPCFlowDirection.Min = 0.0
		Me.xMPCFlowDirection.Value = 0
		Me.xNormallyOpen.Name = "xNormallyOpen"
		Me.xNormallyOpen.Value = False
		Me.xCommonPort.Name = "xCommonPort"
		Me.xCommonPort.Max = 2.0
		Me.xCommonPort.Min = 0.0
		Me.xCommonPort.Value = 0
		Me.xControlPort.Name = "xControlPort"
		Me.xControlPort.Max = 2.0
		Me.xControlPort.Min = 0.0
		Me.xControlPort.Value = 0
		Me.xTitle.Name = "xTitle"
		Me.xTitle.Value = "Adapter"
		Me.xSymbolName.Name = "xSymbolName"
		Me.xSymbolName.Value = "Adapter"
		Me.xIsControlComponent.Name = "xIsControlComponent"
		Me.xIsControlComponent.Value = False
		Me.xIOFitting.Name = "xIOFitting"
		Me.xIOFitting.Max = 4.0
		Me.xIOFitting.Min = 0.0
		Me.xIOFitting.Value = 0
		Me.xTopPort.Name = "xTopPort"
		Me.xTopPort.Max = 2.0
		Me.xTopPort.Min = 0.0
		Me.xTopPort.Value = 0
		Me.xAdapterID.Name = "xAdapterID"
		Me.xAdapterID.Value = ""
		Me.xSWName.Name = "xSWName"
		Me.xSWName.Value = ""
		Me.xACADName.Name = "xACADName"
		Me.xACADName.Value = ""
		Me.xPathName.Name = "xPathName"
		Me.xPathName.Value = ""
		Me.xVolume.Name = "xVolume"
		Me.xVolume.Value = 0
		Me.xWeight.Name = "xWeight"
		Me.xWeight.Value = 0
		Me.xCv.Name = "xCv"
		Me.xCv.Value = 0
		' The group's Name is set only after its child fields are configured; the constructor call
		' above already passed the same name.
		Me.InterfaceFields.Name = "InterfaceFields"
		optionsGroupCaption = New Engine.LanguageTag("Options", "eng")
		Me.OptionsGroup.LocalizedCaptions.Add(optionsGroupCaption)
		' The eight entry texts must match the Case labels in Me_OnChildValueChanged character for
		' character. Renaming an entry here alone leaves xPN, the model names and the physical
		' values unchanged for that choice. The empty second argument is passed as given.
		Dim belvotraEighthInchItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "BELVOTRA TUBE FITTING 1/8 in.", "")
		Dim belvotraQuarterInchItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "BELVOTRA TUBE FITTING 1/4 in.", "")
		Dim belvotra3mmItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "BELVOTRA TUBE FITTING 3 mm", "")
		Dim belvotra6mmItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "BELVOTRA TUBE FITTING 6 mm", "")
		Dim femaleNptEighthInchItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "FEMALE NPT 1/8 in.", "")
		Dim femaleNptQuarterInchItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "FEMALE NPT 1/4 in.", "")
		Dim tubeStubQuarterInchItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "TUBE STUB 1/4 x 0.035 in.", "")
		Dim tubeStub6mmItem As Engine.XComboBoxItem = New Engine.XComboBoxItem(Me.TubeFitting, "TUBE STUB 6 x 1.0 mm", "")
		Me.TubeFitting.Name = "TubeFitting"
		tubeFittingDescription = New Engine.LanguageTag("Select the fitting type for the vertical port of the adapter", "eng")
		Me.TubeFitting.LocalizedDescriptions.Add(tubeFittingDescription)
		tubeFittingCaption = New Engine.LanguageTag("Vertical Port", "eng")
		Me.TubeFitting.LocalizedCaptions.Add(tubeFittingCaption)
		' Restricts TubeFitting to the eight entries above, so the handler's Select Case blocks
		' cover every allowed value.
		Me.TubeFitting.LimitToList = True
		Me.TubeFitting.UseCustomCaption = True
		' The default is the 1/4 in. tube-fitting entry, one of the matched cases. The first
		' recalculation therefore fills every derived field.
		Me.TubeFitting.Value = "BELVOTRA TUBE FITTING 1/4 in."
		' Disabled because the change handler always derives the part number. A typed value would
		' be overwritten on the next change of a matched fitting.
		Me.xPN.Enabled = False
		Me.xPN.Name = "xPN"
		xPNDescription = New Engine.LanguageTag("Enter a part number for the generic component.  The part number you enter will be used in the BOM.", "eng")
		Me.xPN.LocalizedDescriptions.Add(xPNDescription)
		xPNCaption = New Engine.LanguageTag("PN", "eng")
		Me.xPN.LocalizedCaptions.Add(xPNCaption)
		Me.xPN.UseCustomCaption = True
		Me.xPN.Value = ""
		' Disabled for the same reason as xPN. The handler restarts the text on every change.
		Me.xDescription.Enabled = False
		Me.xDescription.Name = "xDescription"
		xDescriptionDescription = New Engine.LanguageTag("Enter the description for the generic component.  The description you enter will be used in the BOM.", "eng")
		Me.xDescription.LocalizedDescriptions.Add(xDescriptionDescription)
		xDescriptionCaption = New Engine.LanguageTag("Description", "eng")
		Me.xDescription.LocalizedCaptions.Add(xDescriptionCaption)
		Me.xDescription.UseCustomCaption = True
		Me.xDescription.Value = ""
		' Hidden from the page but still carried with the other fields.
		Me.xSupplier.Visible = False
		Me.xSupplier.Name = "xSupplier"
		xSupplierDescription = New Engine.LanguageTag("The supplier of the component", "eng")
		Me.xSupplier.LocalizedDescriptions.Add(xSupplierDescription)
		xSupplierCaption = New Engine.LanguageTag("Supplier", "eng")
		Me.xSupplier.LocalizedCaptions.Add(xSupplierCaption)
		Me.xSupplier.UseCustomCaption = True
		' The default equals the value the change handler assigns, so the supplier is the same
		' before and after any change.
		Me.xSupplier.Value = "BELVOTRA"
		Me.OptionsGroup.UseCustomCaption = True
		Me.OptionsGroup.Name = "OptionsGroup"
		' Handlers are attached only after all defaults above are set. Those assignments therefore
		' cannot reach these three handlers through these subscriptions.
		AddHandler Me.xPageOptions.OnLoadPage, AddressOf Me.xPageOptions_OnLoadPage
		AddHandler Me.OnCodify, AddressOf Me.Me_OnCodify
		AddHandler Me.OnChildValueChanged, AddressOf Me.Me_OnChildValueChanged
		' Cleared as the last step, after the tree, the defaults and the handlers are all in
		' place.
		Me.Initializing = False
	End Sub

	''' <summary>
	''' Load-page handler with no body. Loading the page changes no field.
	''' </summary>
	Public Sub xPageOptions_OnLoadPage()

	End Sub

	''' <summary>
	''' Codify handler with no body.
	''' </summary>
	Public Sub Me_OnCodify()

	End Sub

	''' <summary>
	''' Ignores all four arguments. On any change it recomputes every derived field from the current
	''' xFunctionality and TubeFitting values. Example: a two-port layout with "FEMALE NPT 1/4 in."
	''' gives description "SURFACE MOUNT ADAPTER, 2-PORT, FEMALE NPT 1/4 in.", part number
	''' "SS-MPC-DM-2-F4", path "AdapterFemaleNPTPartPath", weight 0.280, volume 0.038 and Cv 0.1.
	''' </summary>
	Public Sub Me_OnChildValueChanged(ByVal sender As Engine.ConfiguratorProject, ByVal changedField As Engine.IGenericField, ByVal oldValue As Object, ByVal newValue As Object)

  	' Matches ValueAsType against Schem members. The port-count test further down passes Value to
  	' Utils.IsEnd instead.
  	Select Case xFunctionality.ValueAsType
  		' The Bow, End, Iso, TBot and TTop members set the flag True; among the Bow members
  		' BowBotInlineEnd alone sets it False.
  		Case Schem.BowBotLeft
  			xAllowFunctionality.Value = True
  		Case Schem.BowBotRight
  			xAllowFunctionality.Value = True
  		Case Schem.BowBotThru
  			xAllowFunctionality.Value = True
  		' The only Bow member that leaves the flag False.
  		Case Schem.BowBotInlineEnd
  			xAllowFunctionality.Value = False
  		Case Schem.BowTopLeft
  			xAllowFunctionality.Value = True
  		Case Schem.BowTopRight
  			xAllowFunctionality.Value = True
  		Case Schem.BowTopThru
  			xAllowFunctionality.Value = True
  		' The Down, IO, Purge, Spool, ThreeWay, Thru and Up members all set the flag False.
  		Case Schem.DownLeft
  			xAllowFunctionality.Value = False
  		Case Schem.DownRight
  			xAllowFunctionality.Value = False
  		Case Schem.DownThru
  			xAllowFunctionality.Value = False
  		' Empty is named explicitly but gives the same result as Case Else.
  		Case Schem.Empty
  			xAllowFunctionality.Value = False
  		Case Schem.EndDown
  			xAllowFunctionality.Value = True
  		Case Schem.EndUp
  			xAllowFunctionality.Value = True
  		Case Schem.EndThru
  			xAllowFunctionality.Value = True
  		Case Schem.EndLeft
  			xAllowFunctionality.Value = True
  		Case Schem.EndRight
  			xAllowFunctionality.Value = True
  		Case Schem.IODown
  			xAllowFunctionality.Value = False
  		Case Schem.IOLeft
  			xAllowFunctionality.Value = False
  		Case Schem.IORight
  			xAllowFunctionality.Value = False
  		Case Schem.IOUp
  			xAllowFunctionality.Value = False
  		' Both Iso members allow the functionality.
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
  		' Any value not listed, including one outside the Schem members, sets the flag False. The
  		' flag is therefore always assigned on every change.
  		Case Else
  			xAllowFunctionality.Value = False
  	End Select
  
  
  	' Resets the text before the appends below. Without this, each change would add another port
  	' label and fitting text to the previous description.
  	xDescription.Value = "SURFACE MOUNT ADAPTER"
  
  	'if this is a one port
  	If Utils.IsEnd(xFunctionality.Value) Then
  		' One-port branch, taken when Utils.IsEnd returns True for xFunctionality. Its part
  		' numbers use "-1-".
  		xDescription.Value += ", 1-PORT"
  		' There is no Case Else. A fitting text that matches none of these cases leaves xPN at its
  		' previous value while the description is still rebuilt.
  		Select Case TubeFitting.ValueAsText
  			Case "BELVOTRA TUBE FITTING 1/8 in."
  				xPN.Value = "SS-MPC-DM-1-S2"
  			Case "BELVOTRA TUBE FITTING 1/4 in."
  				xPN.Value = "SS-MPC-DM-1-S4"
  			Case "BELVOTRA TUBE FITTING 3 mm"
  				xPN.Value = "SS-MPC-DM-1-S3MM"
  			Case "BELVOTRA TUBE FITTING 6 mm"
  				xPN.Value = "SS-MPC-DM-1-S6MM"
  			Case "FEMALE NPT 1/8 in."
  				xPN.Value = "SS-MPC-DM-1-F2"
  			Case "FEMALE NPT 1/4 in."
  				xPN.Value = "SS-MPC-DM-1-F4"
  			Case "TUBE STUB 1/4 x 0.035 in."
  				xPN.Value = "SS-MPC-DM-1-T4"
  			Case "TUBE STUB 6 x 1.0 mm"
  				xPN.Value = "SS-MPC-DM-1-T6MM"
  		End Select
  	Else 'it is a 2 port
  		' Two-port branch. The suffixes are the same as in the one-port branch, but with "-2-" in
  		' place of "-1-".
  		xDescription.Value += ", 2-PORT"
  		' Same eight labels as the one-port block. Adding a fitting means adding a Case here, in
  		' the one-port block and in the path block below.
  		Select Case TubeFitting.ValueAsText
  			Case "BELVOTRA TUBE FITTING 1/8 in."
  				xPN.Value = "SS-MPC-DM-2-S2"
  			Case "BELVOTRA TUBE FITTING 1/4 in."
  				xPN.Value = "SS-MPC-DM-2-S4"
  			Case "BELVOTRA TUBE FITTING 3 mm"
  				xPN.Value = "SS-MPC-DM-2-S3MM"
  			Case "BELVOTRA TUBE FITTING 6 mm"
  				xPN.Value = "SS-MPC-DM-2-S6MM"
  			Case "FEMALE NPT 1/8 in."
  				xPN.Value = "SS-MPC-DM-2-F2"
  			Case "FEMALE NPT 1/4 in."
  				xPN.Value = "SS-MPC-DM-2-F4"
  			Case "TUBE STUB 1/4 x 0.035 in."
  				xPN.Value = "SS-MPC-DM-2-T4"
  			Case "TUBE STUB 6 x 1.0 mm"
  				xPN.Value = "SS-MPC-DM-2-T6MM"
  		End Select
  	End If
  	
  	' Runs for every fitting, matched or not. For "TUBE STUB 6 x 1.0 mm" on one port the result is
  	' "SURFACE MOUNT ADAPTER, 1-PORT, TUBE STUB 6 x 1.0 mm".
  	xDescription.Value += ", " & TubeFitting.ValueAsText
  	' Reassigns the same supplier text as the constructor default.
  	xSupplier.Value = "BELVOTRA"
  	
  	
  	'Set Path Name
  	Select Case TubeFitting.ValueAsText
  		' Depends only on the fitting, not on the port count. The 1/8 in. and 3 mm fittings get
  		' identical path, file, weight and volume values, and so do the 1/4 in. and 6 mm fittings.
  		' An unmatched text leaves all five fields as they were.
  		Case "BELVOTRA TUBE FITTING 1/8 in."
  			xPathName.Value = "Adapter0125FittingPartPath"
  			xSWName.Value = "AdapterS2.sldasm"
  			xWeight.Value = 0.230
  			xVolume.Value = 0.004
  			xCv.Value = 0.1
  		Case "BELVOTRA TUBE FITTING 1/4 in."
  			xPathName.Value = "Adapter0250FittingPartPath"
  			xSWName.Value = "AdapterS4.sldasm"
  			xWeight.Value = 0.260
  			xVolume.Value = 0.010
  			xCv.Value = 0.1
  		Case "BELVOTRA TUBE FITTING 3 mm"
  			xPathName.Value = "Adapter0125FittingPartPath"
  			xSWName.Value = "AdapterS2.sldasm"
  			xWeight.Value = 0.230
  			xVolume.Value = 0.004
  			xCv.Value = 0.1
  		Case "BELVOTRA TUBE FITTING 6 mm"
  			xPathName.Value = "Adapter0250FittingPartPath"
  			xSWName.Value = "AdapterS4.sldasm"
  			xWeight.Value = 0.260
  			xVolume.Value = 0.010
  			xCv.Value = 0.1
  		' The two NPT sizes share a path key. They differ in file name, weight (0.300 against
  		' 0.280) and volume (0.018 against 0.038).
  		Case "FEMALE NPT 1/8 in."
  			xPathName.Value = "AdapterFemaleNPTPartPath"
  			xSWName.Value = "AdapterF2.sldasm"
  			xWeight.Value = 0.300
  			xVolume.Value = 0.018
  			xCv.Value = 0.1
  		Case "FEMALE NPT 1/4 in."
  			xPathName.Value = "AdapterFemaleNPTPartPath"
  			xSWName.Value = "AdapterF4.sldasm"
  			xWeight.Value = 0.280
  			xVolume.Value = 0.038
  			xCv.Value = 0.1
  		' Both tube stubs, the inch one and the metric one, get exactly the same five values,
  		' including the file name.
  		Case "TUBE STUB 1/4 x 0.035 in."
  			xPathName.Value = "AdapterTubePartPath"
  			xSWName.Value = "AdapterT4.sldasm"
  			xWeight.Value = 0.260
  			xVolume.Value = 0.030
  			xCv.Value = 0.1
  		Case "TUBE STUB 6 x 1.0 mm"
  			xPathName.Value = "AdapterTubePartPath"
  			xSWName.Value = "AdapterT4.sldasm"
  			xWeight.Value = 0.260
  			xVolume.Value = 0.030
  			xCv.Value = 0.1
  	End Select
  	
  	'Set ACAD Name
  	If Utils.IsEnd(xFunctionality.Value) Then '1 port
  		' Uses the same Utils.IsEnd test as the description block. The model name and the "1-PORT"
  		' text therefore always agree.
  		Me.xACADName.Value = "Adapter1Port"
  	Else '2 port
  		' Every value for which Utils.IsEnd is False gets the two-port name.
  		Me.xACADName.Value = "Adapter2Port"
  	End If
  	
  End Sub

	''' <summary>
	''' Empty handler wired with Handles to the base class's OnUpdateSQLs event, not with AddHandler
	''' like the others. The event therefore changes no field here.
	''' </summary>
	Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

	End Sub

End Class
