Imports Engine
Imports CalsaNexInterfaces

Partial Public Class PressureTransducerClass
    Inherits Engine.ConfiguratorProject

    ''' <summary>
    ''' WithEvents on every field here lets Handles clauses in other parts of this partial class
    ''' bind to these objects' events, so renaming a field or changing its type breaks those
    ''' handlers.
    ''' </summary>
    Public WithEvents xPageOptions As Engine.ConfiguratorPage

    Public WithEvents xPageOptionsControl As Engine.XPage

    ''' <summary>
    ''' Each interface value field below is paired with an input control that suits its kind:
    ''' IntegerField and TextField values with an XTextBox, and BooleanField values with an
    ''' XCheckBox.
    ''' </summary>
    Public WithEvents InterfaceFieldsGroup As Engine.ConfiguratorGroup

    Public WithEvents xFunctionality As Engine.IntegerField

    Public WithEvents xFunctionalityControl As Engine.XTextBox

    Public WithEvents xAllowFunctionality As Engine.BooleanField

    Public WithEvents xAllowFunctionalityControl As Engine.XCheckBox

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

    ''' <summary>
    ''' From xAdapterID through xCv, the fields are declared without a companion control, unlike the
    ''' interface fields above them.
    ''' </summary>
    Public WithEvents xAdapterID As Engine.TextField

    Public WithEvents xIsControlComponent As Engine.BooleanField

    Public WithEvents xIOFitting As Engine.IntegerField

    Public WithEvents xTopPort As Engine.IntegerField

    Public WithEvents xSWName As Engine.TextField

    Public WithEvents xACADName As Engine.TextField

    Public WithEvents xPathName As Engine.TextField

    ''' <summary>
    ''' xWeight, xVolume and xCv are the only DoubleField values in the class.
    ''' </summary>
    Public WithEvents xWeight As Engine.DoubleField

    Public WithEvents xVolume As Engine.DoubleField

    Public WithEvents xCv As Engine.DoubleField

    ''' <summary>
    ''' In this group, text options are chosen through XComboBox controls and yes/no options through
    ''' XCheckBox controls.
    ''' </summary>
    Public WithEvents OptionsGroup As Engine.ConfiguratorGroup

    Public WithEvents Series As Engine.TextField

    Public WithEvents SeriesControl As Engine.XComboBox

    Public WithEvents PressureRangeUnits As Engine.TextField

    Public WithEvents PressureRangeUnitsControl As Engine.XComboBox

    ''' <summary>
    ''' Seven range fields follow, one for each unit and reference combination: PSI and BAR each
    ''' have a gauge and an absolute variant, while MPa, kPa and KGCM have a gauge variant only.
    ''' Adding a unit or reference means declaring both a field and its control here.
    ''' </summary>
    Public WithEvents PressureRangePSIGauge As Engine.TextField

    Public WithEvents PressureRangePSIGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangePSIAbsolute As Engine.TextField

    Public WithEvents PressureRangePSIAbsoluteControl As Engine.XComboBox

    Public WithEvents PressureRangeBARGauge As Engine.TextField

    Public WithEvents PressureRangeBARGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangeBARAbsolute As Engine.TextField

    Public WithEvents PressureRangeBARAbsoluteControl As Engine.XComboBox

    Public WithEvents PressureRangeMPaGauge As Engine.TextField

    Public WithEvents PressureRangeMPaGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangekPaGauge As Engine.TextField

    Public WithEvents PressureRangekPaGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangeKGCMGauge As Engine.TextField

    Public WithEvents PressureRangeKGCMGaugeControl As Engine.XComboBox

    Public WithEvents OutputSignal As Engine.TextField

    Public WithEvents OutputSignalControl As Engine.XComboBox

    Public WithEvents ElectricalConnector As Engine.TextField

    Public WithEvents ElectricalConnectorControl As Engine.XComboBox

    Public WithEvents TubeFittings As Engine.TextField

    Public WithEvents TubeFittingsControl As Engine.XComboBox

    ''' <summary>
    ''' Cleaning and the three certificate choices are independent BooleanField values, so any
    ''' combination of them can be set.
    ''' </summary>
    Public WithEvents CleanedToASMEB40 As Engine.BooleanField

    Public WithEvents CleanedToASMEB40Control As Engine.XCheckBox

    Public WithEvents CalibrationCertificate As Engine.BooleanField

    Public WithEvents CalibrationCertificateControl As Engine.XCheckBox

    Public WithEvents QACertificate As Engine.BooleanField

    Public WithEvents QACertificateControl As Engine.XCheckBox

    Public WithEvents MaterialTestCertificate As Engine.BooleanField

    Public WithEvents MaterialTestCertificateControl As Engine.XCheckBox

    ''' <summary>
    ''' AddCable and CableLength are separate fields, a boolean and a text choice, and each has its
    ''' own control.
    ''' </summary>
    Public WithEvents AddCable As Engine.BooleanField

    Public WithEvents AddCableControl As Engine.XCheckBox

    Public WithEvents CableLength As Engine.TextField

    Public WithEvents CableLengthControl As Engine.XComboBox

    ''' <summary>
    ''' xPN is a TextField edited through a plain XTextBox, not a combo box.
    ''' </summary>
    Public WithEvents xPN As Engine.TextField

    Public WithEvents xPNControl As Engine.XTextBox

End Class
