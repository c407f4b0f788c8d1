Option Explicit On

Imports Engine
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.IO
Imports System.Math
Imports CalsaNexInterfaces


''' <summary>
''' Builds one configurator page for an inlet/outlet tube-fitting connector and keeps two derived
''' fields in step with the rest of the page. Field initializers build a tree of page, groups,
''' fields and controls, and each child is constructed with its parent. The constructor then gives
''' every field its starting value, chains the wizard pages and attaches handlers. After that,
''' Me_OnChildValueChanged does all the live work on each child change. It sets xAllowFunctionality
''' from the xFunctionality schematic position and xIOFitting from the TubeFitting combo text.
''' </summary>
Public Class IOConnectorClass
    Inherits ConfiguratorProject

#Region "Code Blocks"

#Region "Legacy Code"

#Region "Rocketscript (Legacy) Code"


#End Region

#Region "BasicScript Code"

#End Region

#End Region

#Region "Raw Code (not used, here for legacy only)"

#Region "Declarations"

#End Region

#Region "OnRecodify"

#End Region

#Region "OnUpdateFeatureValues"

#End Region

#Region "Validations"


#End Region

#End Region

#End Region

#Region "Reference Information"

#Region "Features"

#End Region

#Region "Constraints"

#End Region

#End Region


#Region "Event Handlers"

    ''' <summary>
    ''' Root of the page tree: the page is created with Me as owner, and both groups below hang off
    ''' it, so every field is reachable from this one page object.
    ''' </summary>
    Public WithEvents xPageOptions As New ConfiguratorPage(Me, "xPageOptions")
    Public WithEvents xPageOptionsControl As New XPage(xPageOptions)
    ''' <summary>
    ''' Container for the data fields that other code reads and writes; the constructor hides it, so
    ''' none of these fields appear to the user.
    ''' </summary>
    Public WithEvents InterfaceFields As New ConfiguratorGroup(xPageOptions, "InterfaceFields")

    ''' <summary>
    ''' Holds a schematic position as an integer bounded 0 to 100; Me_OnChildValueChanged compares
    ''' it against Schem members to decide xAllowFunctionality.
    ''' </summary>
    Public WithEvents xFunctionality As New IntegerField(InterfaceFields, "xFunctionality")
    Public WithEvents xFunctionalityControl As New XTextBox(xFunctionality)
    ''' <summary>
    ''' Derived flag with no control of its own; Me_OnChildValueChanged rewrites it on every child
    ''' change, so any value written here by hand lasts only until the next change.
    ''' </summary>
    Public WithEvents xAllowFunctionality As New BooleanField(InterfaceFields, "xAllowFunctionality")
    Public WithEvents xActuator As New IntegerField(InterfaceFields, "xActuator")
    Public WithEvents xActuatorControl As New XTextBox(xActuator)
    Public WithEvents xMPCFlowDirection As New IntegerField(InterfaceFields, "xMPCFlowDirection")
    Public WithEvents xMPCFlowDirectionControl As New XTextBox(xMPCFlowDirection)
    Public WithEvents xNormallyOpen As New BooleanField(InterfaceFields, "xNormallyOpen")
    Public WithEvents xNormallyOpenControl As New XCheckBox(xNormallyOpen)
    Public WithEvents xCommonPort As New IntegerField(InterfaceFields, "xCommonPort")
    Public WithEvents xCommonPortControl As New XTextBox(xCommonPort)
    Public WithEvents xControlPort As New IntegerField(InterfaceFields, "xControlPort")
    Public WithEvents xControlPortControl As New XTextBox(xControlPort)

    Public WithEvents xPN As New TextField(InterfaceFields, "xPN")
    Public WithEvents xPNControl As New XTextBox(xPN)
    Public WithEvents xDescription As New TextField(InterfaceFields, "xDescription")
    Public WithEvents xDescriptionControl As New XMultilineTextBox(xDescription)
    Public WithEvents xTitle As New TextField(InterfaceFields, "xTitle")
    Public WithEvents xTitleControl As New XTextBox(xTitle)
    Public WithEvents xSymbolName As New TextField(InterfaceFields, "xSymbolName")
    Public WithEvents xSymbolNameControl As New XTextBox(xSymbolName)
    Public WithEvents xSupplier As New TextField(InterfaceFields, "xSupplier")
    Public WithEvents xIsControlComponent As New BooleanField(InterfaceFields, "xIsControlComponent")
    Public WithEvents xIsControlComponentControl As New XCheckBox(xIsControlComponent)
    ''' <summary>
    ''' Fitting type derived from the TubeFitting text in Me_OnChildValueChanged; its 0 to 4 bounds
    ''' must admit every IOFittingType value that handler assigns.
    ''' </summary>
    Public WithEvents xIOFitting As New IntegerField(InterfaceFields, "xIOFitting")
    Public WithEvents xIOFittingControl As New XTextBox(xIOFitting)
    Public WithEvents xTopPort As New IntegerField(InterfaceFields, "xTopPort")

    Public WithEvents xAdapterID As New TextField(InterfaceFields, "xAdapterID")
    Public WithEvents xSWName As New TextField(InterfaceFields, "xSWName")
    Public WithEvents xACADName As New TextField(InterfaceFields, "xACADName")
    Public WithEvents xPathName As New TextField(InterfaceFields, "xPathName")
    Public WithEvents xWeight As New DoubleField(InterfaceFields, "xWeight")
    Public WithEvents xVolume As New DoubleField(InterfaceFields, "xVolume")
    Public WithEvents xVolumeControl As New XTextBox(xVolume)
    Public WithEvents xCv As New DoubleField(InterfaceFields, "xCv")
    Public WithEvents xCvControl As New XTextBox(xCv)

    ''' <summary>
    ''' The only group left visible on xPageOptions; it carries the single user choice, TubeFitting.
    ''' </summary>
    Public WithEvents OptionsGroup As New ConfiguratorGroup(xPageOptions, "OptionsGroup")
    Public WithEvents TubeFitting As New TextField(OptionsGroup, "TubeFitting")
    ''' <summary>
    ''' Combo box bound to TubeFitting; its item texts are the strings that the handler's second
    ''' Select Case matches against.
    ''' </summary>
    Public WithEvents TubeFittingControl As New XComboBox(TubeFitting)

#End Region

#Region "Configurator Constructor"
    ''' <summary>
    ''' Passes all four arguments straight to the base constructor, then configures page chaining,
    ''' field values and handlers in that order, and clears Initializing last.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
        MyBase.New(parentConfigurator, path, owningApp, name)

#Region "Page creation"

        'Page Setup
#Region "Imports Statements"
        ' Adds the interfaces namespace to the project's import list, matching the Imports line at
        ' the top of the file that brings Schem and IOFittingType into scope for the handler.
        Me.Imports.Add(New StringClass("CalsaNexInterfaces"))
#End Region
#Region "RawCode - NOT USED"
        EncodedRawCode = "J0VudW0gU2NoZW0NCicgICAgRW1wdHkgPSAwDQonICAgIElzb1RocnUgPSAxDQonICAgIElzbyA9IDINCicgICAgUHVyZ2VUaHJ1ID0gMw0KJyAgICBQdXJnZUxlZnQgPSA0DQonICAgIFB1cmdlUmlnaHQgPSA1DQonICAgIFRCb3RUaHJ1ID0gNg0KJyAgICBUQm90TGVmdCA9IDcNCicgICAgVEJvdFJpZ2h0ID0gOA0KJyAgICBUVG9wVGhydSA9IDkNCicgICAgVFRvcExlZnQgPSAxMA0KJyAgICBUVG9wUmlnaHQgPSAxMQ0KJyAgICBCb3dCb3RUaHJ1ID0gMTINCicgICAgQm93Qm90TGVmdCA9IDEzDQonICAgIEJvd0JvdFJpZ2h0ID0gMTQNCicgICAgQm93VG9wVGhydSA9IDE1DQonICAgIEJvd1RvcExlZnQgPSAxNg0KJyAgICBCb3dUb3BSaWdodCA9IDE3DQonICAgIFRocmVlV2F5VGhydSA9IDE4DQonICAgIFRocmVlV2F5TGVmdCA9IDE5DQonICAgIFRocmVlV2F5UmlnaHQgPSAyMA0KJyAgICBJT1VwID0gMjENCicgICAgSU9Eb3duID0gMjINCicgICAgSU9MZWZ0ID0gMjMNCicgICAgSU9SaWdodCA9IDI0DQonICAgIFNwb29sID0gMjUNCicgICAgTWFuU3Bvb2wgPSAyNg0KJyAgICBVcFRocnUgPSAyNw0KJyAgICBVcExlZnQgPSAyOA0KJyAgICBVcFJpZ2h0ID0gMjkNCicgICAgRG93blRocnUgPSAzMA0KJyAgICBEb3duTGVmdCA9IDMxDQonICAgIERvd25SaWdodCA9IDMyDQonICAgIFRocnVUaHJ1ID0gMzMNCicgICAgVGhydUxlZnQgPSAzNA0KJyAgICBUaHJ1UmlnaHQgPSAzNQ0KJyAgICBFbmRVcCA9IDM2DQonCUVuZERvd24gPSAzNw0KJ0VuZCBFbnVtDQo="
#End Region

#Region "Base Assemblies used for Page Variables"
        ' Registers the path of the interfaces assembly next to the import added above.
        ReferencedAssemblyPaths.Add(New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll"))
#End Region

#Region "onChildValueChanged"
        ' Encoded code text stored on the project; the live logic for child changes is the
        ' compiled Me_OnChildValueChanged attached further down.
        EncodedOnChildValueChangedCode = "J0RldGVybWluZSBpZiBGdW5jdGlvbmFsaXR5IGlzIFZhbGlkIGZvciB0aGlzIGNvbXBvbmVudA0KU2VsZWN0IENhc2UgeEZ1bmN0aW9uYWxpdHkuVmFsdWVBc1R5cGUNCglDYXNlIFNjaGVtLkJvd0JvdExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uQm93Qm90UmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uQm93Qm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5Cb3dUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkJvd1RvcFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkJvd1RvcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uRG93bkxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uRG93blJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkRvd25UaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkVtcHR5DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkVuZERvd24NCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uRW5kVXANCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uRW5kVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5FbmRMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLkVuZFJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLklPRG93bg0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gVHJ1ZQ0KCQ0KCUNhc2UgU2NoZW0uSU9MZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJDQoJQ2FzZSBTY2hlbS5JT1JpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJDQoJQ2FzZSBTY2hlbS5JT1VwDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBUcnVlDQoJCQ0KCUNhc2UgU2NoZW0uSXNvDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLklzb1RocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uTWFuU3Bvb2wNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uUHVyZ2VMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlB1cmdlUmlnaHQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uUHVyZ2VUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlNwb29sDQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlRCb3RMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlRCb3RSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5UQm90VGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5UaHJlZVdheUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uVGhyZWVXYXlSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5UaHJlZVdheVRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uVGhydUxlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uVGhydVJpZ2h0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlRocnVUaHJ1DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlRUb3BMZWZ0DQoJCXhBbGxvd0Z1bmN0aW9uYWxpdHkuVmFsdWUgPSBGYWxzZQ0KCQkNCglDYXNlIFNjaGVtLlRUb3BSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5UVG9wVGhydQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5VcExlZnQNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgU2NoZW0uVXBSaWdodA0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCgkJDQoJQ2FzZSBTY2hlbS5VcFRocnUNCgkJeEFsbG93RnVuY3Rpb25hbGl0eS5WYWx1ZSA9IEZhbHNlDQoJCQ0KCUNhc2UgRWxzZQ0KCQl4QWxsb3dGdW5jdGlvbmFsaXR5LlZhbHVlID0gRmFsc2UNCkVuZCBTZWxlY3QNCg0KU2VsZWN0IENhc2UgVHViZUZpdHRpbmcuVmFsdWVBc1RleHQNCglDYXNlICIxLzggaW5jaCINCgkJeElPRml0dGluZy5WYWx1ZSA9IElPRml0dGluZ1R5cGUuU3dhZ2Vsb2swMTI1aW4NCglDYXNlICIxLzQgaW5jaCINCgkJeElPRml0dGluZy5WYWx1ZSA9IElPRml0dGluZ1R5cGUuU3dhZ2Vsb2swMjUwaW4NCglDYXNlICIzIG1tIg0KCQl4SU9GaXR0aW5nLlZhbHVlID0gSU9GaXR0aW5nVHlwZS5Td2FnZWxvazNtbQ0KCUNhc2UgIjYgbW0iDQoJCXhJT0ZpdHRpbmcuVmFsdWUgPSBJT0ZpdHRpbmdUeXBlLlN3YWdlbG9rNm1tDQpFbmQgU2VsZWN0DQoNCg=="
#End Region

#Region "onCodify"
        EncodedOnCodifyCode = "DQo="
#End Region

#Region "PROPERTIES page"
        ' Wizard order runs PropertiesPage, then xPageOptions, then FinishPage; each link is a
        ' name string, so renaming a page requires updating the NextPageName that points to it.
        PropertiesPage.NextPageName = "xPageOptions"
        PropertiesPage.IconFilename = "PROPERTY_32x32.png"
        Me.ConfigurationCode.Value = ""
        Me.Author.Value = ""
        Me.Description.Value = ""
        ' Customer fields start empty, with the selection set to the custom entry rather than a
        ' stored customer.
        Me.CustomerSelection.Value = "Custom..."

        Me.Customer.Value = ""
        Me.CustomerID.Value = ""
        Me.CustomerAddress.Value = ""
        Me.CustomerPhoneNumber.Value = ""
        Me.Note.Value = ""
#End Region

#Region "FINISH page"
        FinishPage.IconFilename = "GREEN_CHECK_32.png"
        Me.PathToResults.Value = ""
        ' Results path starts empty, while configuration-folder creation is switched on by
        ' default.
        Me.CreateConfigurationFolder.Value = True
#End Region

#Region "xPageOptions"
        xPageOptions.LocalizedCaptions.Add(New LanguageTag("Inlet / Outlet Connector Options", "eng"))
        xPageOptions.LocalizedDescriptions.Add(New LanguageTag("A Swagelok tube fitting connection that serves as an inlet or outlet to the MPC system", "eng"))
        xPageOptions.UseCustomCaption = True
        ' The Name set here must equal the string given to the constructor and to
        ' PropertiesPage.NextPageName, or the page chain breaks.
        xPageOptions.Name = "xPageOptions"
        xPageOptions.EncodedOnLoadPageCode = "DQo="
        xPageOptions.NextPageName = "FinishPage"
        ' Index 2 places this page after the properties page in the sequence described by the
        ' NextPageName links.
        xPageOptions.Index = 2
#End Region

#Region "InterfaceFields"
        ' Hiding the group hides all the interface fields at once; individual fields such as
        ' xIOFitting are also hidden on their own.
        InterfaceFields.Visible = False

        xFunctionality.Name = "xFunctionality"
        xFunctionality.EncodedValueChangedCode = "DQoNCg=="
        ' Bounds 0 to 100 limit the schematic positions this field can hold; every Schem value the
        ' handler tests must fall inside them to ever match.
        xFunctionality.Max = 100
        xFunctionality.Min = 0
        xFunctionality.Value = 0

        xAllowFunctionality.Name = "xAllowFunctionality"
        xAllowFunctionality.Value = False


        xActuator.Name = "xActuator"
        ' Actuator, flow direction and both port fields keep small fixed ranges and start at 0;
        ' nothing on this page changes them after construction.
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

        ' PN and Description are disabled and start empty, so they are display fields that only
        ' code fills.
        xPN.Enabled = False
        xPN.Name = "xPN"
        xPN.LocalizedCaptions.Add(New LanguageTag("PN", "eng"))
        xPN.UseCustomCaption = True
        xPN.Value = ""

        xDescription.Enabled = False
        xDescription.Name = "xDescription"
        xDescription.LocalizedCaptions.Add(New LanguageTag("Description", "eng"))
        xDescription.UseCustomCaption = True
        xDescription.Value = ""

        xTitle.Name = "xTitle"
        ' Fixed identity values for this connector: title, symbol name, supplier and the
        ' control-component flag never change elsewhere on this page.
        xTitle.Value = "Inlet / Outlet Connector"

        xSymbolName.Name = "xSymbolName"
        xSymbolName.Value = "Empty"

        xSupplier.Name = "xSupplier"
        xSupplier.Value = "SWAGELOK"

        xIsControlComponent.Name = "xIsControlComponent"
        xIsControlComponent.Value = True

        ' Hidden as well as sitting in the hidden group, so the user never edits the fitting type
        ' directly; it follows TubeFitting only.
        xIOFitting.Visible = False
        xIOFitting.Name = "xIOFitting"
        xIOFitting.Max = 4
        xIOFitting.Min = 0
        ' Starts at 0 and stays there until Me_OnChildValueChanged first runs, even though
        ' TubeFitting already defaults to "1/8 inch".
        xIOFitting.Value = 0

        xTopPort.Name = "xTopPort"
        xTopPort.Max = 2
        xTopPort.Min = 0
        xTopPort.Value = 0

        xAdapterID.Name = "xAdapterID"
        xAdapterID.Value = ""

        xSWName.Name = "xSWName"
        xSWName.Value = ""

        xACADName.Name = "xACADName"
        xACADName.Value = "Empty"

        xPathName.Name = "xPathName"
        xPathName.Value = ""

        ' Physical constants for this part: weight 0, volume 0.041 shown to three decimals, and Cv
        ' 0.16.
        xWeight.Name = "xWeight"
        xWeight.Value = 0

        xVolume.Name = "xVolume"
        xVolume.Precision = 3
        xVolume.Value = 0.041

        xCv.Name = "xCv"
        xCv.Value = 0.16

        InterfaceFields.Name = "InterfaceFields"
#End Region

#Region "Options"

        OptionsGroup.LocalizedCaptions.Add(New LanguageTag("Options", "eng"))

        ' The four item texts must stay identical to the Case strings in Me_OnChildValueChanged;
        ' for example, renaming "6 mm" to "6mm" would stop xIOFitting from ever being set to
        ' Swagelok6mm.
        Dim tubeFittingEighthInchItem As New XComboBoxItem(TubeFitting, "1/8 inch", "")
        Dim tubeFittingQuarterInchItem As New XComboBoxItem(TubeFitting, "1/4 inch", "")
        Dim tubeFitting3mmItem As New XComboBoxItem(TubeFitting, "3 mm", "")
        Dim tubeFitting6mmItem As New XComboBoxItem(TubeFitting, "6 mm", "")


        TubeFitting.Name = "TubeFitting"
        TubeFitting.LocalizedDescriptions.Add(New LanguageTag("Select the size of the Swagelok tube fitting", "eng"))
        TubeFitting.LocalizedCaptions.Add(New LanguageTag("Tube Fitting", "eng"))
        TubeFitting.EncodedValueChangedCode = "DQo="
        ' The handler's TubeFitting Select Case has no Case Else, so any text other than the four
        ' items leaves xIOFitting at its previous value.
        TubeFitting.LimitToList = True
        TubeFitting.ValueListImageHeight = 24
        TubeFitting.UseCustomCaption = True
        ' Default choice; with it, the handler's first pass sets xIOFitting to Swagelok0125in.
        TubeFitting.Value = "1/8 inch"

        OptionsGroup.UseCustomCaption = True
        OptionsGroup.Name = "OptionsGroup"

#End Region

#Region "Event Handlers"
        ' Handlers are attached only after every starting value is set, so the assignments above
        ' do not reach these methods through these subscriptions.
        AddHandler Me.xFunctionality.ValueChanged, AddressOf Me.xFunctionality_ValueChanged
        AddHandler Me.TubeFitting.ValueChanged, AddressOf Me.TubeFitting_ValueChanged
        AddHandler Me.xPageOptions.OnLoadPage, AddressOf Me.xPageOptions_OnLoadPage
        AddHandler Me.OnCodify, AddressOf Me.Me_OnCodify
        ' The handler that does the page's real work: it runs whenever any child field of the
        ' project changes value.
        AddHandler Me.OnChildValueChanged, AddressOf Me.Me_OnChildValueChanged

#End Region

#End Region
        ' Cleared only after every field has its starting value and all handlers are attached,
        ' marking the end of construction.
        Initializing = False
    End Sub
    ''' <summary>
    ''' The field, page and codify handlers below are attached in the constructor but have empty
    ''' bodies; adding per-field logic here runs alongside Me_OnChildValueChanged.
    ''' </summary>
    Public Sub xFunctionality_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
        'Nothing to do here
    End Sub
    Public Sub TubeFitting_ValueChanged(ByVal OldValue As Object, ByVal NewValue As Object)
        'Nothing to do here
    End Sub
    Public Sub xPageOptions_OnLoadPage()
        'Nothing to do here
    End Sub
    Public Sub Me_OnCodify()
        'Nothing to do here
    End Sub
    ''' <summary>
    ''' Recomputes both derived fields from scratch on every child change, whichever field changed,
    ''' so the result depends only on the current values of xFunctionality and TubeFitting. For
    ''' example, xFunctionality = Schem.IOLeft with TubeFitting "6 mm" gives xAllowFunctionality
    ''' True and xIOFitting Swagelok6mm. Because xAllowFunctionality and xIOFitting are themselves
    ''' children, their assignments may raise this event again; the second pass computes the same
    ''' values.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
#Region "Begin Code Conversion Region"

        'Determine if Functionality is Valid for this component
        Select Case xFunctionality.ValueAsType
            ' Every non-IO position, including Empty, the End cases and the purge, tee, bow and
            ' three-way cases, yields False; only the four IO cases below yield True.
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
            ' The four IO positions in every direction are the only ones where this connector is
            ' allowed.
            Case Schem.IODown
                xAllowFunctionality.Value = True
            Case Schem.IOLeft
                xAllowFunctionality.Value = True
            Case Schem.IORight
                xAllowFunctionality.Value = True
            Case Schem.IOUp
                xAllowFunctionality.Value = True
            Case Schem.Iso
                xAllowFunctionality.Value = False
            Case Schem.IsoThru
                xAllowFunctionality.Value = False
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
                xAllowFunctionality.Value = False
            Case Schem.ThruRight
                xAllowFunctionality.Value = False
            Case Schem.ThruThru
                xAllowFunctionality.Value = False
            Case Schem.TTopLeft
                xAllowFunctionality.Value = False
            Case Schem.TTopRight
                xAllowFunctionality.Value = False
            Case Schem.TTopThru
                xAllowFunctionality.Value = False
            Case Schem.UpLeft
                xAllowFunctionality.Value = False
            Case Schem.UpRight
                xAllowFunctionality.Value = False
            Case Schem.UpThru
                xAllowFunctionality.Value = False
            ' Any integer not matching a listed Schem member, for example a value that matches no
            ' position at all, also yields False, so the flag is never left at a stale value.
            Case Else
                xAllowFunctionality.Value = False

        End Select

        ' Maps the combo text to a fitting type by exact string match; matching is on the
        ' displayed text, not on an index.
        Select Case TubeFitting.ValueAsText

            Case "1/8 inch"
                xIOFitting.Value = IOFittingType.Belvotra0125in
            Case "1/4 inch"
                xIOFitting.Value = IOFittingType.Belvotra0250in
            Case "3 mm"
                xIOFitting.Value = IOFittingType.Belvotra3mm
            Case "6 mm"
                xIOFitting.Value = IOFittingType.Belvotra6mm
        End Select

#End Region
    End Sub
#Region "Update Referenced Fields"
    ''' <summary>
    ''' Runs on the base OnUpdateSQLs event through Handles rather than AddHandler; the body is
    ''' empty, so that event changes no field on this page.
    ''' </summary>
    Private Sub Me_UpdateReferencedFields() Handles MyBase.OnUpdateSQLs
#Region "Begin Code Conversion Region"
#End Region
    End Sub
#End Region

#End Region
End Class
