Imports Engine

Partial Public Class RotameterClass
    Inherits ConfiguratorProject


#Region "Pages"
    ' The starting Options page.
    Public WithEvents xPageOptions As ConfiguratorPage

    ' The starting Options page Xpage
    Public WithEvents xPageOptionsControl As XPage

    ''' <summary>
    ''' InterfaceFields is a ConfiguratorGroup that holds the fields declared after it. Each
    ''' IntegerField or BooleanField holds a value, and the ...Control member beside it is the page
    ''' control that shows that value. Because they are declared WithEvents, Handles clauses in this
    ''' class can respond to events raised by either the field or its control.
    ''' </summary>
    Public WithEvents InterfaceFields As ConfiguratorGroup
    Public WithEvents xFunctionality As IntegerField
    Public WithEvents xFunctionalityControl As XTextBox
    ''' <summary>
    ''' xAllowFunctionality has no control declared with it, so this declaration pairs it with
    ''' nothing on the page.
    ''' </summary>
    Public WithEvents xAllowFunctionality As BooleanField
    Public WithEvents xActuator As IntegerField
    Public WithEvents xActuatorControl As XTextBox
    Public WithEvents xMPCFlowDirection As IntegerField
    Public WithEvents xMPCFlowDirectionControl As XTextBox
    ''' <summary>
    ''' xNormallyOpen is a BooleanField, so it is shown through a check box rather than a text box.
    ''' </summary>
    Public WithEvents xNormallyOpen As BooleanField
    Public WithEvents xNormallyOpenControl As XCheckBox


    ' Interface Fields
    Public WithEvents xCommonPort As IntegerField
    ''' <summary>
    ''' As with the fields above, each port IntegerField is paired with its own XTextBox.
    ''' </summary>
    Public WithEvents xCommonPortControl As XTextBox
    Public WithEvents xControlPort As IntegerField
    Public WithEvents xControlPortControl As XTextBox
#End Region

#Region "Fields"
    ''' <summary>
    ''' Of the fields in this region, only xTitle and xSymbolName have controls. The remaining
    ''' fields hold integer, boolean, text and double values with no page control declared for them.
    ''' </summary>
    Public WithEvents xTitle As TextField
    Public WithEvents xTitleControl As XTextBox
    Public WithEvents xSymbolName As TextField
    Public WithEvents xSymbolNameControl As XTextBox
    Public WithEvents xPositions As IntegerField  ' Needed for ISymbol
    Public WithEvents xIsControlComponent As BooleanField    ' Required for ISymbol
    Public WithEvents xIOFitting As IntegerField    'Connection type for 3300 for Isymbol scaling and cv lookup
    Public WithEvents xTopPort As IntegerField    'Connection type for 3300 top port for top mount or side mount options
    ''' <summary>
    ''' The four adapter ID fields are separate TextFields, so each one holds its own single entry.
    ''' </summary>
    Public WithEvents xAdapterID As TextField ' Adapter ID parts list for cv
    Public WithEvents xAdapterID2 As TextField ' Adapter ID parts list for cv
    Public WithEvents xAdapterID3 As TextField ' Adapter ID parts list for cv
    Public WithEvents xAdapterID4 As TextField ' Adapter ID parts list for cv
    Public WithEvents xSWName As TextField
    Public WithEvents xACADName As TextField
    Public WithEvents xPathName As TextField
    ''' <summary>
    ''' xWeight, xVolume and xCv are DoubleField values, and none of them has a control.
    ''' </summary>
    Public WithEvents xWeight As DoubleField
    Public WithEvents xVolume As DoubleField
    Public WithEvents xCv As DoubleField

#End Region

#Region "Options Page Fields"

    ''' <summary>
    ''' OptionsGroup groups the customer options. Choices are held as TextField values and shown
    ''' through XComboBox controls. On/off options are held as BooleanField values and shown through
    ''' XCheckBox controls.
    ''' </summary>
    Public WithEvents OptionsGroup As ConfiguratorGroup
    ' Flow Direction for 3300
    Public WithEvents FlowDirection As TextField
    ''' <summary>
    ''' FlowDirection is the only option here that uses an XCardBox instead of a combo box.
    ''' </summary>
    Public WithEvents FlowDirectionControl As XCardBox
    ' Model Type
    Public WithEvents Model As TextField
    Public WithEvents ModelControl As XComboBox
    ' Flow Range Units for 3300
    Public WithEvents FlowRangeUnits As TextField
    ''' <summary>
    ''' FlowRangeUnits holds the units choice. The eight flow-range fields that follow are split by
    ''' that choice.
    ''' </summary>
    Public WithEvents FlowRangeUnitsControl As XComboBox
    ' FLow Range for slight flow for 3300
    Public WithEvents FlowRangeG2AirFtH As TextField
    ''' <summary>
    ''' The eight flow-range TextFields cover every combination of G2 or M1 with air in FtH or Lh,
    ''' or water in GalH or LH. Each one has its own combo box.
    ''' </summary>
    Public WithEvents FlowRangeG2AirFtHControl As XComboBox
    ' FLow Range for modereate flow for 3300
    Public WithEvents FlowRangeM1AirFtH As TextField
    Public WithEvents FlowRangeM1AirFtHControl As XComboBox
    Public WithEvents FlowRangeG2AirLh As TextField
    Public WithEvents FlowRangeG2AirLhControl As XComboBox
    Public WithEvents FlowRangeM1AirLh As TextField
    Public WithEvents FlowRangeM1AirLhControl As XComboBox
    Public WithEvents FlowRangeG2WaterGalH As TextField
    Public WithEvents FlowRangeG2WaterGalHControl As XComboBox
    Public WithEvents FlowRangeM1WaterGalH As TextField
    Public WithEvents FlowRangeM1WaterGalHControl As XComboBox
    Public WithEvents FlowRangeG2WaterLH As TextField
    Public WithEvents FlowRangeG2WaterLHControl As XComboBox
    Public WithEvents FlowRangeM1WaterLH As TextField
    Public WithEvents FlowRangeM1WaterLHControl As XComboBox
    ' Connection Type for 3300     changing to END CONNECTION type
    Public WithEvents ConnectionType As TextField
    Public WithEvents ConnectionTypeControl As XComboBox
    ' Gasket Material for 3300
    Public WithEvents GasketMaterial As TextField
    Public WithEvents GasketMaterialControl As XComboBox
    ' Limit Switches for 3300 for 3300
    Public WithEvents LimitSwitchesG2 As TextField
    Public WithEvents LimitSwitchesG2Control As XComboBox

    ' No junction box option for 3300

    ' Model of Certificate Of Compliance for 3300
    ' No calibration for 3300

    ' Pressure test for 3300

    ' Material Certification for 3300

    ' Oil and Grease Free Cleaning for 3300

    ' Top mounted metering valve for 3300

    ' FOR PANDID

#End Region

End Class
