Imports Engine
Imports System.IO
Imports CalsaNexInterfaces
Imports System.Math

''' <summary>
''' Builds one configurator project whose only custom page holds a hidden group of interface fields.
''' The constructor creates and presets every field, and a single child-change handler keeps
''' xAllowFunctionality in step with xFunctionality and blanks five descriptive text fields.
''' </summary>
Public Class EmptyClass
	Inherits ConfiguratorProject

	''' <summary>
	''' Declared WithEvents, yet the constructor attaches every handler below with AddHandler except
	''' the OnUpdateSQLs one, so adding a Handles clause for the same event would make that handler
	''' run twice.
	''' </summary>
	Public WithEvents xPageOptions As ConfiguratorPage
	Public WithEvents xPageOptionsControl As XPage
	Public WithEvents InterfaceFields As ConfiguratorGroup
	Public WithEvents xFunctionality As IntegerField
	Public WithEvents xAllowFunctionality As BooleanField
	Public WithEvents xActuator As IntegerField
	Public WithEvents xMPCFlowDirection As IntegerField
	Public WithEvents xNormallyOpen As BooleanField
	Public WithEvents xCommonPort As IntegerField
	Public WithEvents xControlPort As IntegerField
	Public WithEvents xPN As TextField
	Public WithEvents xPNControl As XTextBox
	Public WithEvents xTitle As TextField
	Public WithEvents xDescription As TextField
	Public WithEvents xSymbolName As TextField
	Public WithEvents xSupplier As TextField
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

    ''' <summary>
    ''' Creation order matters because each constructor takes its parent. The page comes first, then
    ''' the group inside it, then each field inside the group. Names, defaults and handlers are set
    ''' only after every object exists.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
        MyBase.New(parentConfigurator, path, owningApp, name)
		xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
		xPageOptionsControl = New XPage(xPageOptions)
		InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")
		xFunctionality = New IntegerField(InterfaceFields, "xFunctionality")
		xAllowFunctionality = New BooleanField(InterfaceFields, "xAllowFunctionality")
		xActuator = New IntegerField(InterfaceFields, "xActuator")
		xMPCFlowDirection = New IntegerField(InterfaceFields, "xMPCFlowDirection")
		xNormallyOpen = New BooleanField(InterfaceFields, "xNormallyOpen")
		xCommonPort = New IntegerField(InterfaceFields, "xCommonPort")
		xControlPort = New IntegerField(InterfaceFields, "xControlPort")
		xPN = New TextField(InterfaceFields, "xPN")
		' xPNControl wraps xPN as its text box, and xPN.Enabled is set False further down, so the
		' part number is shown in a disabled control.
		xPNControl = New XTextBox(xPN)
		xTitle = New TextField(InterfaceFields, "xTitle")
		xDescription = New TextField(InterfaceFields, "xDescription")
		xSymbolName = New TextField(InterfaceFields, "xSymbolName")
		xSupplier = New TextField(InterfaceFields, "xSupplier")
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

		' Registers the CalsaNexInterfaces namespace and its assembly path with the
		' project's own import and reference lists, next to the file-level Imports of the same
		' namespace. The path keeps its angle-bracket token exactly as written.
		[Imports].Add(New StringClass("CalsaNexInterfaces"))
		' The encoded string properties here and below are assigned once from literals and are not
		' read or changed anywhere else in this class.
		EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
		ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))
		EncodedOnChildValueChangedCode = "U2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkJvd0JvdFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uQm93VG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Cb3dUb3BUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkRvd25SaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uRG93blRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5FbmREb3duDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbmRUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRW5kTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9Eb3duDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9SaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklPVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Jc28NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Jc29UaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlB1cmdlTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5QdXJnZVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5TcG9vbA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJlZVdheVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJ1TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5UaHJ1VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVXBUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBFbHNlDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KRW5kIFNlbGVjdA0KDQoNCg0KTWUueERlc2NyaXB0aW9uLlZhbHVlID0gIiINCk1lLnhTdXBwbGllci5WYWx1ZSA9ICIiDQpNZS54QWRhcHRlcklELlZhbHVlID0gIiINCk1lLnhTV05hbWUuVmFsdWUgPSAiIg0KTWUueEFDQUROYW1lLlZhbHVlID0gIiINCg=="
		EncodedOnCodifyCode = "DQoNCg=="
		' The pages chain through NextPageName from PropertiesPage to xPageOptions to FinishPage.
		' Renaming xPageOptions therefore means updating this string, the name given to its
		' constructor and the Name set further down.
		PropertiesPage.NextPageName = "xPageOptions"
		PropertiesPage.IconFilename = "PROPERTY_32x32.png"
		ConfigurationCode.Value = ""
		Author.Value = ""
		Description.Value = ""
		CustomerSelection.Value = "Custom..."
		Customer.Value = ""
		CustomerID.Value = ""
		CustomerAddress.Value = ""
		CustomerPhoneNumber.Value = ""
		Note.Value = ""
		FinishPage.IconFilename = "GREEN_CHECK_32.png"
		PathToResults.Value = ""
		CreateConfigurationFolder.Value = True
		' The English caption is eight spaces rather than empty, and UseCustomCaption is True, so
		' the custom caption in effect is whitespace; the description tag is empty.
		Dim xPageOptionsLT1 As New LanguageTag("        ", "eng")
		xPageOptions.LocalizedCaptions.Add(xPageOptionsLT1)
		Dim xPageOptionsLT2 As New LanguageTag("", "eng")
		xPageOptions.LocalizedDescriptions.Add(xPageOptionsLT2)
		xPageOptions.UseCustomCaption = True
		xPageOptions.Name = "xPageOptions"
		xPageOptions.EncodedOnLoadPageCode = "DQoNCg=="
		xPageOptions.NextPageName = "FinishPage"
		xPageOptions.Index = 2
		' Hiding the group covers every field created inside it, so none of the interface fields
		' below is shown on the page even though each carries its own name and default.
		InterfaceFields.Visible = False
		xFunctionality.Name = "xFunctionality"
		xFunctionality.EncodedValueChangedCode = "DQo="
		' xFunctionality accepts 0 to 100 and starts at 0. In the handler, any value that matches
		' none of the listed Schem cases falls to Case Else.
		xFunctionality.Max = 100
		xFunctionality.Min = 0
		xFunctionality.Value = 0
		xAllowFunctionality.Name = "xAllowFunctionality"
		' This default holds only until the first child change, because the handler recomputes
		' xAllowFunctionality from xFunctionality every time it runs.
		xAllowFunctionality.Value = False
		xActuator.Name = "xActuator"
		xActuator.Value = 0
		xMPCFlowDirection.Name = "xMPCFlowDirection"
		xMPCFlowDirection.Value = 0
		xNormallyOpen.Name = "xNormallyOpen"
		xNormallyOpen.Value = False
		xCommonPort.Name = "xCommonPort"
		xCommonPort.Value = 0
		xControlPort.Name = "xControlPort"
		xControlPort.Value = 0
		xPN.Enabled = False
		xPN.Name = "xPN"
		xPN.Value = ""
		xTitle.Name = "xTitle"
		' xTitle and xSymbolName start as "Empty", and the handler never clears them, unlike the
		' description, supplier, adapter ID and the two name fields.
		xTitle.Value = "Empty"
		xDescription.Name = "xDescription"
		xDescription.Value = ""
		xSymbolName.Name = "xSymbolName"
		xSymbolName.Value = "Empty"
		xSupplier.Name = "xSupplier"
		xSupplier.Value = ""
		xIsControlComponent.Name = "xIsControlComponent"
		xIsControlComponent.Value = False
		xIOFitting.Name = "xIOFitting"
		' xIOFitting is limited to 0 through 4 and starts at 0; the other integer fields get no
		' bounds here.
		xIOFitting.Max = 4
		xIOFitting.Min = 0
		xIOFitting.Value = 0
		xTopPort.Name = "xTopPort"
		xTopPort.Value = 0
		xAdapterID.Name = "xAdapterID"
		xAdapterID.Value = ""
		xSWName.Name = "xSWName"
		xSWName.Value = ""
		xACADName.Name = "xACADName"
		xACADName.Value = ""
		xPathName.Name = "xPathName"
		xPathName.Value = ""
		xWeight.Name = "xWeight"
		xWeight.Value = 0
		xVolume.Name = "xVolume"
		xVolume.Value = 0
		xCv.Name = "xCv"
		' xCv defaults to 0.1, while xWeight and xVolume default to 0.
		xCv.Value = 0.1
		InterfaceFields.Name = "InterfaceFields"
		' Handlers are attached only after every default above has been assigned, so those
		' assignments cannot reach these handlers.
		AddHandler xFunctionality.ValueChanged, AddressOf xFunctionality_ValueChanged
		AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
		AddHandler OnCodify, AddressOf Me_OnCodify
		AddHandler OnChildValueChanged, AddressOf Me_OnChildValueChanged
		' Initializing is cleared last, once all fields, defaults and handlers are in place.
		Me.Initializing = False
    End Sub

	''' <summary>
	''' Parameters declared without As are typed Object. The body is empty; the logic that depends
	''' on xFunctionality lives in Me_OnChildValueChanged.
	''' </summary>
	Sub xFunctionality_ValueChanged(OldValue, NewValue)

	End Sub

	Sub xPageOptions_OnLoadPage()

	End Sub

	Sub Me_OnCodify()

	End Sub

	''' <summary>
	''' Runs for a change to any child field and ignores all four arguments, so the outcome depends
	''' only on the current xFunctionality value. Each run sets xAllowFunctionality and then blanks
	''' five text fields. Running it again with the same xFunctionality leaves the same values, and
	''' anything written to those five fields is wiped by the next child change.
	''' </summary>
	Sub Me_OnChildValueChanged(sender As ConfiguratorProject, changedField As IGenericField, oldValue As Object, newValue As Object)
' ValueAsType is compared against Schem members, and Select Case takes the first matching Case;
' each member appears once. The result is True for Empty, Spool, ManSpool and members starting
' with Up, Down or Thru. It is False for the Bow, End, IO, Iso, Purge, T and ThreeWay members.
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
	' Worked example: with xFunctionality holding Schem.DownLeft, this branch makes
	' xAllowFunctionality True. The lines after End Select then set xDescription, xSupplier,
	' xAdapterID, xSWName and xACADName to "", leaving xTitle, xSymbolName, xPN and xPathName as
	' they were.
	Case Schem.DownLeft
		xAllowFunctionality.Value = True
	Case Schem.DownRight
		xAllowFunctionality.Value = True
	Case Schem.DownThru
		xAllowFunctionality.Value = True
	Case Schem.Empty
		xAllowFunctionality.Value = True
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
		xAllowFunctionality.Value = True
	Case Schem.PurgeLeft
		xAllowFunctionality.Value = False
	Case Schem.PurgeRight
		xAllowFunctionality.Value = False
	Case Schem.PurgeThru
		xAllowFunctionality.Value = False
	Case Schem.Spool
		xAllowFunctionality.Value = True
	Case Schem.TBotLeft
		xAllowFunctionality.Value = False
	Case Schem.TBotRight
		xAllowFunctionality.Value = False
	Case Schem.TBotThru
		xAllowFunctionality.Value = False
	Case Schem.ThreeWayLeft
		xAllowFunctionality.Value = False
	Case Schem.ThreeWayRight
		xAllowFunctionality.Value = False
	Case Schem.ThreeWayThru
		xAllowFunctionality.Value = False
	Case Schem.ThruLeft
		xAllowFunctionality.Value = True
	Case Schem.ThruRight
		xAllowFunctionality.Value = True
	Case Schem.ThruThru
		xAllowFunctionality.Value = True
	Case Schem.TTopLeft
		xAllowFunctionality.Value = False
	Case Schem.TTopRight
		xAllowFunctionality.Value = False
	Case Schem.TTopThru
		xAllowFunctionality.Value = False
	Case Schem.UpLeft
		xAllowFunctionality.Value = True
	Case Schem.UpRight
		xAllowFunctionality.Value = True
	Case Schem.UpThru
		xAllowFunctionality.Value = True
	' Catches any value that matches none of the named members, whatever its number, and gives
	' False. A new Schem member that should allow functionality needs its own Case above, or it
	' lands here.
	Case Else
		xAllowFunctionality.Value = False
End Select



' The clearing runs after the Select for every xFunctionality value, not only for some cases.
' xPathName, xPN, xTitle and xSymbolName are not among the cleared fields.
Me.xDescription.Value = ""
Me.xSupplier.Value = ""
Me.xAdapterID.Value = ""
Me.xSWName.Value = ""
Me.xACADName.Value = ""

	End Sub

	''' <summary>
	''' Attached through Handles MyBase.OnUpdateSQLs rather than AddHandler, so it needs no line in
	''' the constructor; its body is empty.
	''' </summary>
	Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs

	End Sub
End Class
