Imports Engine
Imports System.IO
Imports Microsoft.VisualBasic.CallType
Imports CalsaNexInterfaces

''' <summary>
''' Configurator project with one options page and a hidden group of interface values.
''' Me_OnChildValueChanged recomputes the part number, description, supplier and adapter from the
''' current choices each time a child field changes. The IsCustom flag switches those outputs to
''' manual entry instead.
''' </summary>
Public Class PressureReliefValveClass
Inherits ConfiguratorProject

    ''' <summary>
    ''' The options page. Its Name must equal the NextPageName set on the properties page in the
    ''' constructor, or the page flow will not reach it.
    ''' </summary>
    Public WithEvents xPageOptions As Engine.ConfiguratorPage
    Public WithEvents xPageOptionsControl As Engine.XPage
    ''' <summary>
    ''' Holds the values read by drawing and CAD tools. The constructor hides this group, so its
    ''' bound text boxes and check boxes never show to the user, although code still sets the
    ''' values.
    ''' </summary>
    Public WithEvents InterfaceFieldsGroup As Engine.ConfiguratorGroup
    ''' <summary>
    ''' Integer compared against the Schem enum in Me_OnChildValueChanged to decide
    ''' xAllowFunctionality. The constructor bounds it to 0..100.
    ''' </summary>
    Public WithEvents xFunctionality As Engine.IntegerField
    Public WithEvents xFunctionalityControl As Engine.XTextBox
    ''' <summary>
    ''' Derived flag that Me_OnChildValueChanged overwrites on every child change. A value entered
    ''' in its check box lasts only until the next field change.
    ''' </summary>
    Public WithEvents xAllowFunctionality As Engine.BooleanField
    Public WithEvents xAllowFunctionalityControl As Engine.XCheckBox
    ''' <summary>
    ''' This class never changes the interface integers in this group after the constructor sets
    ''' them to 0. Only their Min/Max bounds differ from one to the next.
    ''' </summary>
    Public WithEvents xActuator As Engine.IntegerField
    Public WithEvents xActuatorControl As Engine.XTextBox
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
    Public WithEvents xAdapterID As Engine.TextField
    ''' <summary>
    ''' The fields from here through xCv have no bound control, so only code sets them. xAdapterID
    ''' is the only one that Me_OnChildValueChanged rewrites.
    ''' </summary>
    Public WithEvents xIsControlComponent As Engine.BooleanField
    Public WithEvents xIOFitting As Engine.IntegerField
    Public WithEvents xTopPort As Engine.IntegerField
    ''' <summary>
    ''' Fixed file and path names, set once in the constructor. No handler in this class changes
    ''' them, whatever option is chosen.
    ''' </summary>
    Public WithEvents xSWName As Engine.TextField
    Public WithEvents xACADName As Engine.TextField
    Public WithEvents xPathName As Engine.TextField
    ''' <summary>
    ''' Weight, volume and Cv keep their constructor defaults. Changing the style, fittings or seal
    ''' does not recalculate them.
    ''' </summary>
    Public WithEvents xWeight As Engine.DoubleField
    Public WithEvents xVolume As Engine.DoubleField
    Public WithEvents xCv As Engine.DoubleField
    ''' <summary>
    ''' Visible group holding the user's choices and the derived outputs.
    ''' </summary>
    Public WithEvents OptionsGroup As Engine.ConfiguratorGroup
    ''' <summary>
    ''' Compared by exact text in Me_OnChildValueChanged. Only "Low-Pressure" selects the
    ''' low-pressure branch; every other value is treated as high pressure.
    ''' </summary>
    Public WithEvents Style As Engine.TextField
    Public WithEvents StyleControl As Engine.XComboBox
    ''' <summary>
    ''' Tested only against "1/4 in.". Every other value, including "6 mm", takes the metric part
    ''' number and adapter.
    ''' </summary>
    Public WithEvents TubeFittings As Engine.TextField
    Public WithEvents TubeFittingsControl As Engine.XComboBox
    ''' <summary>
    ''' Only the second list item changes the output. It appends -KZ to the part number and a seal
    ''' word to the description; the default FKM adds nothing.
    ''' </summary>
    Public WithEvents SealMaterial As Engine.TextField
    Public WithEvents SealMaterialControl As Engine.XComboBox
    Public WithEvents AddSpring As Engine.BooleanField
    ''' <summary>
    ''' Created without a bound control. Its text is copied into the high-pressure description, and
    ''' its visibility follows the Style choice.
    ''' </summary>
    Public WithEvents PressureRange As Engine.TextField
    ''' <summary>
    ''' Derived part number. It is read-only and overwritten on each change unless IsCustom is true;
    ''' then the user types it and the handler leaves it alone.
    ''' </summary>
    Public WithEvents xPN As Engine.TextField
    Public WithEvents xPNControl As Engine.XTextBox
    Public WithEvents xDescription As Engine.TextField
    Public WithEvents xDescriptionControl As Engine.XMultilineTextBox
    Public WithEvents xSupplier As Engine.TextField
    Public WithEvents xSupplierControl As Engine.XTextBox
    ''' <summary>
    ''' Selects derived or hand-entered output. When true, the option combos hide, the three output
    ''' fields become editable, and the derivation block in Me_OnChildValueChanged is skipped.
    ''' </summary>
    Public WithEvents IsCustom As Engine.BooleanField
    Public WithEvents IsCustomControl As Engine.XCheckBox

    ''' <summary>
    ''' Builds the page, groups, fields and controls, then assigns defaults, list items and
    ''' captions, and wires the handlers last. All four arguments go straight to the base
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
        MyBase.New(parentConfigurator, path, owningApp, name)

        ' Construction order sets ownership. Each group is built with the page, each field with
        ' its group, and each control with the field it edits, so a field must exist before its
        ' control.
        Me.xPageOptions = New Engine.ConfiguratorPage(Me, "xPageOptions")
        Me.xPageOptionsControl = New Engine.XPage(Me.xPageOptions)
        Me.InterfaceFieldsGroup = New Engine.ConfiguratorGroup(Me.xPageOptions, "InterfaceFieldsGroup")
        Me.xFunctionality = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xFunctionality")
        Me.xFunctionalityControl = New Engine.XTextBox(Me.xFunctionality)
        Me.xAllowFunctionality = New Engine.BooleanField(Me.InterfaceFieldsGroup, "xAllowFunctionality")
        Me.xAllowFunctionalityControl = New Engine.XCheckBox(Me.xAllowFunctionality)
        Me.xActuator = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xActuator")
        Me.xActuatorControl = New Engine.XTextBox(Me.xActuator)
        Me.xMPCFlowDirection = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xMPCFlowDirection")
        Me.xMPCFlowDirectionControl = New Engine.XTextBox(Me.xMPCFlowDirection)
        Me.xNormallyOpen = New Engine.BooleanField(Me.InterfaceFieldsGroup, "xNormallyOpen")
        Me.xNormallyOpenControl = New Engine.XCheckBox(Me.xNormallyOpen)
        Me.xCommonPort = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xCommonPort")
        Me.xCommonPortControl = New Engine.XTextBox(Me.xCommonPort)
        Me.xControlPort = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xControlPort")
        Me.xControlPortControl = New Engine.XTextBox(Me.xControlPort)
        Me.xTitle = New Engine.TextField(Me.InterfaceFieldsGroup, "xTitle")
        Me.xTitleControl = New Engine.XTextBox(Me.xTitle)
        Me.xSymbolName = New Engine.TextField(Me.InterfaceFieldsGroup, "xSymbolName")
        Me.xSymbolNameControl = New Engine.XTextBox(Me.xSymbolName)
        Me.xAdapterID = New Engine.TextField(Me.InterfaceFieldsGroup, "xAdapterID")
        Me.xIsControlComponent = New Engine.BooleanField(Me.InterfaceFieldsGroup, "xIsControlComponent")
        Me.xIOFitting = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xIOFitting")
        Me.xTopPort = New Engine.IntegerField(Me.InterfaceFieldsGroup, "xTopPort")
        Me.xSWName = New Engine.TextField(Me.InterfaceFieldsGroup, "xSWName")
        Me.xACADName = New Engine.TextField(Me.InterfaceFieldsGroup, "xACADName")
        Me.xPathName = New Engine.TextField(Me.InterfaceFieldsGroup, "xPathName")
        Me.xWeight = New Engine.DoubleField(Me.InterfaceFieldsGroup, "xWeight")
        Me.xVolume = New Engine.DoubleField(Me.InterfaceFieldsGroup, "xVolume")
        Me.xCv = New Engine.DoubleField(Me.InterfaceFieldsGroup, "xCv")
        Me.OptionsGroup = New Engine.ConfiguratorGroup(Me.xPageOptions, "OptionsGroup")
        Me.Style = New Engine.TextField(Me.OptionsGroup, "Style")
        Me.StyleControl = New Engine.XComboBox(Me.Style)
        Me.TubeFittings = New Engine.TextField(Me.OptionsGroup, "TubeFittings")
        Me.TubeFittingsControl = New Engine.XComboBox(Me.TubeFittings)
        Me.SealMaterial = New Engine.TextField(Me.OptionsGroup, "SealMaterial")
        Me.SealMaterialControl = New Engine.XComboBox(Me.SealMaterial)
        Me.AddSpring = New Engine.BooleanField(Me.OptionsGroup, "AddSpring")
        Me.PressureRange = New Engine.TextField(Me.OptionsGroup, "PressureRange")
        Me.xPN = New Engine.TextField(Me.OptionsGroup, "xPN")
        Me.xPNControl = New Engine.XTextBox(Me.xPN)
        Me.xDescription = New Engine.TextField(Me.OptionsGroup, "xDescription")
        Me.xDescriptionControl = New Engine.XMultilineTextBox(Me.xDescription)
        Me.xSupplier = New Engine.TextField(Me.OptionsGroup, "xSupplier")
        Me.xSupplierControl = New Engine.XTextBox(Me.xSupplier)
        Me.IsCustom = New Engine.BooleanField(Me.OptionsGroup, "IsCustom")
        Me.IsCustomControl = New Engine.XCheckBox(Me.IsCustom)

        'Enums
        Dim EnumStringClass As New StringClass("CalsaNexInterfaces")
        ' Adds the interfaces namespace to the engine's own import list. This is the namespace
        ' that provides the Schem enum used in Me_OnChildValueChanged.
        Me.Imports.Add(EnumStringClass)
        ' Encoded script text held by the engine. It is opaque here, and any replacement must
        ' remain a valid encoding of the same kind.
        Me.EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="

        'References
        Dim JALVEVORefPath As New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
        ' Registers the interfaces assembly with the engine by path, with the directory token kept
        ' exactly as written.
        Me.ReferencedAssemblyPaths.Add(JALVEVORefPath)
        ' Encoded child-value script kept by the engine. The compiled Me_OnChildValueChanged below
        ' is the handler that the AddHandler call at the end of the constructor subscribes.
        Me.EncodedOnChildValueChangedCode = "J1NldCBBbGxvd0Z1bmN0aW9uYWxpdHkgbm93IHRoYXQgRnVuY3Rpb25hbGl0eSBoYXMgYmVlbiBzZXQNClNlbGVjdCBDYXNlIHhGdW5jdGlvbmFsaXR5LlZhbHVlQXNUeXBlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJQ2FzZSBTY2hlbS5Cb3dCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93Qm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uQm93VG9wUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkJvd1RvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLkRvd25MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uRG93blRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbXB0eQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZERvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5FbmRVcA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLkVuZFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlCQkNCglDYXNlIFNjaGVtLkVuZExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlCQkNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9Eb3duDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uSU9SaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLklPVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5Jc28NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLklzb1RocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLk1hblNwb29sDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uUHVyZ2VSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlB1cmdlVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlNwb29sDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVEJvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVEJvdFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRocmVlV2F5TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocmVlV2F5UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJlZVdheVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5UaHJ1TGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlRocnVUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCUNhc2UgU2NoZW0uVFRvcExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlRUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCUNhc2UgU2NoZW0uVFRvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IFRydWUNCglDYXNlIFNjaGVtLlVwTGVmdA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCglDYXNlIFNjaGVtLlVwUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBTY2hlbS5VcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJQ2FzZSBFbHNlDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KRW5kIFNlbGVjdA0KDQoNCg0KJ1NldCBDdXN0b20gVmlzaWJpbGl0eQ0KU3R5bGUuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KVHViZUZpdHRpbmdzLlZpc2libGUgPSBOb3QgSXNDdXN0b20uVmFsdWUNCidBZGRTcHJpbmcuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KJ1ByZXNzdXJlUmFuZ2UuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZSBBbmQgQWRkU3ByaW5nLlZhbHVlDQpTZWFsTWF0ZXJpYWwuVmlzaWJsZSA9IE5vdCBJc0N1c3RvbS5WYWx1ZQ0KeFBOLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeERlc2NyaXB0aW9uLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KeFN1cHBsaWVyLkVuYWJsZWQgPSBJc0N1c3RvbS5WYWx1ZQ0KDQpJZiBJc0N1c3RvbS5WYWx1ZSA9IEZhbHNlIFRoZW4gDQoNCgkncHJlc3N1cmUgcmFuZ2Ugc3ByaW5nIG9wdGlvbiBpcyBvbmx5IG1hZGUgd2hlbiBpdCBpcyBhIGhpZ2ggcHJlc3N1cmUgDQoJUHJlc3N1cmVSYW5nZS5WaXNpYmxlID0gKFN0eWxlLlZhbHVlID0gIkhpZ2gtUHJlc3N1cmUiKQ0KCQ0KCQ0KCSdkZXRlcm1pbmUgUE4gJiBEZXNjcml0cGlvbg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICJQUkVTU1VSRSBSRUxJRUYgVkFMVkUiDQoJeFN1cHBsaWVyLlZhbHVlID0gIlNXQUdFTE9LIg0KCQ0KCUlmIFN0eWxlLlZhbHVlID0gIkxvdy1QcmVzc3VyZSIgVGhlbg0KCQkNCgkJeERlc2NyaXB0aW9uLlZhbHVlICs9ICIsIFJMMyBTRVJJRVMsICIgKyBUdWJlRml0dGluZ3MuVmFsdWUgKyAiIEZJVFRJTkdTIg0KCQkNCgkJSWYgVHViZUZpdHRpbmdzLlZhbHVlID0gIjEvNCBpbi4iIFRoZW4NCgkJCXhQTi5WYWx1ZSA9ICJTUy1STDNTNCINCgkJRWxzZSAnNm1tDQoJCQl4UE4uVmFsdWUgPSAiU1MtUkwzUzZNTSINCgkJRW5kIElmDQoJDQoJRWxzZSAnaGlnaCBwcmVzc3VyZQ0KCQl4RGVzY3JpcHRpb24uVmFsdWUgKz0gIiwgUjNBIFNFUklFUywgIiArIFR1YmVGaXR0aW5ncy5WYWx1ZSArICIgRklUVElOR1MsICIgKyBQcmVzc3VyZVJhbmdlLlZhbHVlICsgIiBwc2lnIg0KCQkNCgkJSWYgVHViZUZpdHRpbmdzLlZhbHVlID0gIjEvNCBpbi4iIFRoZW4NCgkJCXhQTi5WYWx1ZSA9ICJTUy00UjNBIg0KCQlFbHNlICc2bW0NCgkJCXhQTi5WYWx1ZSA9ICJTUy02UjNBLU1NIg0KCQlFbmQgSWYNCgkNCgkJJ2FkZCBvbiBzcHJpbmcgDQoJCSdJZiBBZGRTcHJpbmcuVmFsdWUgPSBUcnVlIFRoZW4JCQkNCgkJCSdJZiBQcmVzc3VyZVJhbmdlLlZhbHVlID0gIjUwIHRvIDM1MCIgVGhlbg0KCQkJCSd4UE4uVmFsdWUgKz0gIi1BIg0KCQkJJ0Vsc2VJZiBQcmVzc3VyZVJhbmdlLlZhbHVlID0gIjM1MCB0byA3NTAiDQoJCQkJJ3hQTi5WYWx1ZSArPSAiLUIiDQoJCQknRWxzZUlmIFByZXNzdXJlUmFuZ2UuVmFsdWUgPSAiNzUwIHRvIDE1MDAiDQoJCQkJJ3hQTi5WYWx1ZSArPSAiLUMiDQoJCQknRW5kIElmDQoJCSdFbmQgSWYNCglFbmQgSWYNCgkNCgknZGV0ZXJtaW5lIGFkYXB0ZXIgcG4NCglJZiBUdWJlRml0dGluZ3MuVmFsdWUgPSAiMS80IGluLiIgVGhlbg0KCQl4QWRhcHRlcklELlZhbHVlID0gIkFkYXB0ZXIyVDQiDQoJRWxzZQ0KCQl4QWRhcHRlcklELlZhbHVlID0gIkFkYXB0ZXIyVDZNTSINCglFbmQgSWYNCgkNCgkNCgkNCgkNCglJZiBTZWFsTWF0ZXJpYWwuVmFsdWUgPSAiS2FscmV6IiBUaGVuDQoJCXhQTi5WYWx1ZSA9IHhQTi5WYWx1ZSArICItS1oiDQoJCXhEZXNjcmlwdGlvbi5WYWx1ZSArPSAiLCBLQUxSRVoiDQoJRW5kIElmDQoNCkVuZCBJZg0K"
        ' Encoded codify script, stored alongside the empty Me_OnCodify handler that is subscribed
        ' below.
        Me.EncodedOnCodifyCode = "DQoNCg=="
        ' The pages run properties page, then options, then finish. Each NextPageName must match
        ' the target page's Name exactly.
        Me.PropertiesPage.NextPageName = "xPageOptions"
        Me.PropertiesPage.IconFilename = "PROPERTY_32x32.png"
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
        Dim LanguageTag1 As LanguageTag = Nothing
        LanguageTag1 = New LanguageTag("Pressure Relief Valve Options", "eng")
        Me.xPageOptions.LocalizedCaptions.Add(LanguageTag1)
        Dim LanguageTag2 As LanguageTag = Nothing
        LanguageTag2 = New LanguageTag("Pressure Relief Valve OPEN when system pressure reaches the set pressure and CLOSE when system pressure falls below the set pressure.", "eng")
        Me.xPageOptions.LocalizedDescriptions.Add(LanguageTag2)
        Me.xPageOptions.UseCustomCaption = True
        Me.xPageOptions.Name = "xPageOptions"
        Me.xPageOptions.EncodedOnLoadPageCode = "DQo="
        Me.xPageOptions.NextPageName = "FinishPage"
        Me.xPageOptions.Index = 2
        ' Hides the whole interface group together with its controls. Its values are still
        ' assigned here and by Me_OnChildValueChanged.
        Me.InterfaceFieldsGroup.Visible = False
        Me.xFunctionality.Name = "xFunctionality"
        ' Min and Max bound the integer field. Every default in this block, 0 in each case, lies
        ' inside its field's range.
        Me.xFunctionality.Max = 100.0R
        Me.xFunctionality.Min = 0.0R
        Me.xFunctionality.Value = 0
        Me.xAllowFunctionality.Name = "xAllowFunctionality"
        Me.xAllowFunctionality.Value = False
        Me.xActuator.Name = "xActuator"
        Me.xActuator.Max = 4.0R
        Me.xActuator.Min = 0.0R
        Me.xActuator.Value = 0
        Me.xMPCFlowDirection.Name = "xMPCFlowDirection"
        Me.xMPCFlowDirection.Max = 2.0R
        Me.xMPCFlowDirection.Min = 0.0R
        Me.xMPCFlowDirection.Value = 0
        Me.xNormallyOpen.Name = "xNormallyOpen"
        Me.xNormallyOpen.Value = False
        Me.xCommonPort.Name = "xCommonPort"
        Me.xCommonPort.Max = 2.0R
        Me.xCommonPort.Min = 0.0R
        Me.xCommonPort.Value = 0
        Me.xControlPort.Name = "xControlPort"
        Me.xControlPort.Max = 2.0R
        Me.xControlPort.Min = 0.0R
        Me.xControlPort.Value = 0
        Me.xTitle.Name = "xTitle"
        Me.xTitle.Value = "Pressure Relief Valve"
        Me.xSymbolName.Name = "xSymbolName"
        Me.xSymbolName.Value = "PressureReliefValve"
        Me.xAdapterID.Name = "xAdapterID"
        Me.xAdapterID.Value = ""
        Me.xIsControlComponent.Name = "xIsControlComponent"
        Me.xIsControlComponent.Value = False
        Me.xIOFitting.Name = "xIOFitting"
        Me.xIOFitting.Max = 4.0R
        Me.xIOFitting.Min = 0.0R
        Me.xIOFitting.Value = 0
        Me.xTopPort.Name = "xTopPort"
        Me.xTopPort.Max = 1.0R
        Me.xTopPort.Min = 0.0R
        Me.xTopPort.Value = 0
        Me.xSWName.Name = "xSWName"
        Me.xSWName.Value = "PressureReliefValve.sldasm"
        Me.xACADName.Name = "xACADName"
        Me.xACADName.Value = "PressureReliefValve"
        Me.xPathName.Name = "xPathName"
        Me.xPathName.Value = "PressureReliefValvePartPath"
        Me.xWeight.Name = "xWeight"
        Me.xWeight.Value = 0.3R
        Me.xVolume.Name = "xVolume"
        ' A precision of 3 matches the three decimals of the default 0.086.
        Me.xVolume.Precision = 3
        Me.xVolume.Value = 0.086R
        Me.xCv.Name = "xCv"
        Me.xCv.Value = 0.1R
        Me.InterfaceFieldsGroup.Name = "InterfaceFieldsGroup"
        Dim LanguageTag3 As LanguageTag = Nothing
        LanguageTag3 = New LanguageTag("Options", "eng")
        Me.OptionsGroup.LocalizedCaptions.Add(LanguageTag3)
        ' Each item is created with its field as the first argument, and the local is not used
        ' again. The item text is the exact value the handler compares against, so renaming an
        ' item without changing the handler's literals breaks the part-number mapping.
        Dim XComboBoxItem1 As XComboBoxItem = Nothing
        XComboBoxItem1 = New XComboBoxItem(Me.Style, "Low-Pressure", "")
        Dim XComboBoxItem2 As XComboBoxItem = Nothing
        XComboBoxItem2 = New XComboBoxItem(Me.Style, "High-Pressure", "")
        Me.Style.Name = "Style"
        Dim LanguageTag4 As LanguageTag = Nothing
        LanguageTag4 = New LanguageTag("Low-Pressure Valve has a pressure rating of 300 psig and a temperature rating from 10 to 275 F.  High-Pressure Valves have a pressure rating of 1000 psig and a temperature rating from 25 to 250 F.", "eng")
        Me.Style.LocalizedDescriptions.Add(LanguageTag4)
        ' LimitToList keeps Style to the two listed texts, which the handler's low/high If/Else
        ' relies on.
        Me.Style.LimitToList = True
        ' With the defaults (low pressure, 1/4 in., FKM), the first derivation gives the
        ' description "PRESSURE RELIEF VALVE, RL3 SERIES, 1/4 in. FITTINGS", PN SS-RL3S4 and
        ' adapter Adapter2T4.
        Me.Style.Value = "Low-Pressure"
        Dim XComboBoxItem3 As XComboBoxItem = Nothing
        XComboBoxItem3 = New XComboBoxItem(Me.TubeFittings, "1/4 in.", "")
        Dim XComboBoxItem4 As XComboBoxItem = Nothing
        XComboBoxItem4 = New XComboBoxItem(Me.TubeFittings, "6 mm", "")
        Me.TubeFittings.Name = "TubeFittings"
        Dim LanguageTag5 As LanguageTag = Nothing
        LanguageTag5 = New LanguageTag("Select the Swagelok tube fittings to be used on the pressure relief valve end connections.", "eng")
        Me.TubeFittings.LocalizedDescriptions.Add(LanguageTag5)
        Dim LanguageTag6 As LanguageTag = Nothing
        LanguageTag6 = New LanguageTag("Tube Fittings", "eng")
        Me.TubeFittings.LocalizedCaptions.Add(LanguageTag6)
        Me.TubeFittings.LimitToList = True
        Me.TubeFittings.UseCustomCaption = True
        Me.TubeFittings.Value = "1/4 in."
        Dim XComboBoxItem5 As XComboBoxItem = Nothing
        XComboBoxItem5 = New XComboBoxItem(Me.SealMaterial, "FKM", "")
        Dim XComboBoxItem6 As XComboBoxItem = Nothing
        XComboBoxItem6 = New XComboBoxItem(Me.SealMaterial, "Kalrez", "")
        Me.SealMaterial.Name = "SealMaterial"
        Dim LanguageTag7 As LanguageTag = Nothing
        LanguageTag7 = New LanguageTag("Select a material for the seal.  Default is FKM.", "eng")
        Me.SealMaterial.LocalizedDescriptions.Add(LanguageTag7)
        Dim LanguageTag8 As LanguageTag = Nothing
        LanguageTag8 = New LanguageTag("Seal Material", "eng")
        Me.SealMaterial.LocalizedCaptions.Add(LanguageTag8)
        Me.SealMaterial.LimitToList = True
        Me.SealMaterial.ValueListImageHeight = 0
        Me.SealMaterial.UseCustomCaption = True
        Me.SealMaterial.Value = "FKM"
        Me.AddSpring.Name = "AddSpring"
        Dim LanguageTag9 As LanguageTag = Nothing
        LanguageTag9 = New LanguageTag("R3A series spring kit includes a spring, label, 302 SS lock wire with seal, spring support, and installation instructions", "eng")
        Me.AddSpring.LocalizedDescriptions.Add(LanguageTag9)
        Dim LanguageTag10 As LanguageTag = Nothing
        LanguageTag10 = New LanguageTag("Add Spring", "eng")
        Me.AddSpring.LocalizedCaptions.Add(LanguageTag10)
        Me.AddSpring.UseCustomCaption = True
        Me.AddSpring.Value = False
        Dim XComboBoxItem7 As XComboBoxItem = Nothing
        ' The third argument names an image for each range. PressureRange sets no LimitToList, but
        ' its text is only copied into the description and never compared, so the mapping does not
        ' depend on it.
        XComboBoxItem7 = New XComboBoxItem(Me.PressureRange, "50 to 350", "Blue.png")
        Dim XComboBoxItem8 As XComboBoxItem = Nothing
        XComboBoxItem8 = New XComboBoxItem(Me.PressureRange, "350 to 750", "Yellow.png")
        Dim XComboBoxItem9 As XComboBoxItem = Nothing
        XComboBoxItem9 = New XComboBoxItem(Me.PressureRange, "750 to 1500", "Purple.png")
        Me.PressureRange.Name = "PressureRange"
        Dim LanguageTag11 As LanguageTag = Nothing
        LanguageTag11 = New LanguageTag("Select a pressure range to determine which spring will be used.", "eng")
        Me.PressureRange.LocalizedDescriptions.Add(LanguageTag11)
        Dim LanguageTag12 As LanguageTag = Nothing
        LanguageTag12 = New LanguageTag("Pressure Range (psig)", "eng")
        Me.PressureRange.LocalizedCaptions.Add(LanguageTag12)
        Me.PressureRange.UseCustomCaption = True
        Me.PressureRange.Value = "50 to 350"
        ' The output fields start read-only. Me_OnChildValueChanged enables them only while
        ' IsCustom is true.
        Me.xPN.Enabled = False
        Me.xPN.Name = "xPN"
        Dim LanguageTag13 As LanguageTag = Nothing
        LanguageTag13 = New LanguageTag("PN", "eng")
        Me.xPN.LocalizedCaptions.Add(LanguageTag13)
        Me.xPN.UseCustomCaption = True
        Me.xPN.Value = ""
        Me.xDescription.Enabled = False
        Me.xDescription.Name = "xDescription"
        Dim LanguageTag14 As LanguageTag = Nothing
        LanguageTag14 = New LanguageTag("Description", "eng")
        Me.xDescription.LocalizedCaptions.Add(LanguageTag14)
        Me.xDescription.UseCustomCaption = True
        Me.xDescription.Value = ""
        Me.xSupplier.Enabled = False
        Me.xSupplier.Name = "xSupplier"
        Dim LanguageTag15 As LanguageTag = Nothing
        LanguageTag15 = New LanguageTag("The supplier of the component", "eng")
        Me.xSupplier.LocalizedDescriptions.Add(LanguageTag15)
        Dim LanguageTag16 As LanguageTag = Nothing
        LanguageTag16 = New LanguageTag("Supplier", "eng")
        Me.xSupplier.LocalizedCaptions.Add(LanguageTag16)
        Me.xSupplier.UseCustomCaption = True
        ' This default supplier equals the value the handler writes back for every non-custom
        ' choice.
        Me.xSupplier.Value = "SWAGELOK"
        Me.IsCustom.Name = "IsCustom"
        Dim LanguageTag17 As LanguageTag = Nothing
        LanguageTag17 = New LanguageTag("Select to enter a custom 3rd party Pressure Relief Valve", "eng")
        Me.IsCustom.LocalizedDescriptions.Add(LanguageTag17)
        Dim LanguageTag18 As LanguageTag = Nothing
        LanguageTag18 = New LanguageTag("Custom", "eng")
        Me.IsCustom.LocalizedCaptions.Add(LanguageTag18)
        ' Encoded value-changed script for the custom flag. The compiled IsCustom_ValueChanged is
        ' subscribed by AddHandler just below.
        Me.IsCustom.EncodedValueChangedCode = "SWYgSXNDdXN0b20uVmFsdWUgPSBUcnVlIFRoZW4NCgl4UE4uVmFsdWUgPSAiIg0KCXhEZXNjcmlwdGlvbi5WYWx1ZSA9ICIiDQoJeFN1cHBsaWVyLlZhbHVlID0gIiINCkVuZCBJZg=="
        Me.IsCustom.UseCustomCaption = True
        Me.IsCustom.Value = False
        Me.OptionsGroup.UseCustomCaption = True
        Me.OptionsGroup.Name = "OptionsGroup"
        ' The handlers are attached only after every default above is assigned. As a result, none
        ' of those assignments reach these handlers through these subscriptions.
        AddHandler Me.IsCustom.ValueChanged, AddressOf Me.IsCustom_ValueChanged
        AddHandler Me.xPageOptions.OnLoadPage, AddressOf Me.xPageOptions_OnLoadPage
        AddHandler Me.OnCodify, AddressOf Me.Me_OnCodify
        AddHandler Me.OnChildValueChanged, AddressOf Me.Me_OnChildValueChanged
        ' Cleared last, once every field, default and handler is in place.
        Me.Initializing = False
    End Sub
    ''' <summary>
    ''' Runs when IsCustom changes. Switching to true blanks PN, description and supplier, so custom
    ''' entry starts empty rather than from the derived values. Switching to false clears nothing
    ''' here; Me_OnChildValueChanged rewrites the outputs whenever it runs with IsCustom false.
    ''' </summary>
    Public Sub IsCustom_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
        If Me.IsCustom.Value = True Then
            xPN.Value = ""
            xDescription.Value = ""
            xSupplier.Value = ""
        End If
    End Sub
    ''' <summary>
    ''' Empty page-load handler, subscribed in the constructor.
    ''' </summary>
    Public Sub xPageOptions_OnLoadPage()
    End Sub
    ''' <summary>
    ''' Empty codify handler, subscribed in the constructor.
    ''' </summary>
    Public Sub Me_OnCodify()
    End Sub
    ''' <summary>
    ''' Runs after any child field changes and ignores all four arguments. It recomputes everything
    ''' from the current field values, so every output must be fully reassigned on each run rather
    ''' than accumulated.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As Engine.IGenericField, ByVal oldValue As Object, ByVal newValue As Object)

        'Set AllowFunctionality now that Functionality has been set
        Select Case xFunctionality.ValueAsType
            ' Bow, Iso, IsoThru, TBot and TTop schemes set the flag true; every other listed
            ' scheme sets it false. For example, Schem.TTopLeft gives True and Schem.Spool gives
            ' False.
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
            ' Any value that matches none of the listed members also clears the flag, so an
            ' out-of-list value never leaves a stale True.
            Case Else
                xAllowFunctionality.Value = False
        End Select

        ' Visibility and editability follow IsCustom on every run. Custom mode hides the three
        ' combos and unlocks the three output fields; non-custom mode does the reverse.
        Style.Visible = Not IsCustom.Value
        TubeFittings.Visible = Not IsCustom.Value
        SealMaterial.Visible = Not IsCustom.Value

        xPN.Enabled = IsCustom.Value
        xDescription.Enabled = IsCustom.Value
        xSupplier.Enabled = IsCustom.Value

        ' The derivation runs only in non-custom mode. In custom mode the typed PN, description
        ' and supplier stay untouched, xAdapterID keeps its last derived value, and PressureRange
        ' keeps its last visibility.
        If IsCustom.Value = False Then

            'pressure range spring option is only made when it is a high pressure valve 
            PressureRange.Visible = (Style.Value = "High-Pressure")
                
            'determine PN & Descritpion
            xDescription.Value = "PRESSURE RELIEF VALVE"
            ' The description has just been reset to its base text, so the appends below start
            ' fresh on each run instead of piling up. The supplier is rewritten the same way.
            xSupplier.Value = "SWAGELOK"
                
            ' Exact match only. For example, High-Pressure with 6 mm, "350 to 750" and FKM gives
            ' the description "PRESSURE RELIEF VALVE, R3A SERIES, 6 mm FITTINGS, 350 to 750 psig"
            ' and PN SS-6R3A-MM.
            If Style.Value = "Low-Pressure" Then
                    
                ' The low-pressure description leaves out the pressure range, even though
                ' PressureRange still holds a value.
                xDescription.Value += ", RL3 SERIES, " + TubeFittings.Value + " FITTINGS"
                    
                ' The fitting test picks the size code: 1/4 in. gives SS-RL3S4, and any other
                ' fitting text gives SS-RL3S6MM.
                If TubeFittings.Value = "1/4 in." Then
                    xPN.Value = "SS-RL3S4"
                Else '6mm
                    xPN.Value = "SS-RL3S6MM"
                End If
            
            Else 'high pressure
                    
                ' The range text is inserted as chosen. For example, "750 to 1500" gives a
                ' description ending in "750 to 1500 psig".
                xDescription.Value += ", R3A SERIES, " + TubeFittings.Value + " FITTINGS, " + PressureRange.Value + " psig"
                    
                If TubeFittings.Value = "1/4 in." Then
                    ' The high-pressure PN depends only on the fitting, not on the chosen range.
                    xPN.Value = "SS-4R3A"
                Else '6mm
                    xPN.Value = "SS-6R3A-MM"
                End If
            End If
        
            'determine adapter pn
            If TubeFittings.Value = "1/4 in." Then
                ' The adapter follows the fitting alone, using the same test as the part number,
                ' so Style has no effect on it.
                xAdapterID.Value = "Adapter2T4"
            Else
                xAdapterID.Value = "Adapter2T6MM"
            End If

            ' Runs last so the suffix lands on the part number already chosen; for example,
            ' SS-4R3A becomes SS-4R3A-KZ. Both branches above fully reassign the PN first, so the
            ' suffix never doubles across runs.
            If SealMaterial.Value = "Kalrez" Then
                xPN.Value = xPN.Value + "-KZ"
                xDescription.Value += ", KALREZ"
            End If

        End If
        
    End Sub
    ''' <summary>
    ''' Handles the base OnUpdateSQLs event through a Handles clause rather than AddHandler. The
    ''' body is empty.
    ''' </summary>
    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs
    End Sub
End Class
