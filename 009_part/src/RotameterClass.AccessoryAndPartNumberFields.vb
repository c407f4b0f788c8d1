Imports Engine

Partial Public Class RotameterClass
	Inherits ConfiguratorProject
	
	#Region "Environment"
	
	' Limit Switches (Klemm)
	Public WithEvents LimitSwitchesM1 As TextField
	''' <summary>
	''' The limit switch option is a TextField chosen from a combo box, unlike the yes/no options
	''' below, which pair a BooleanField with a check box.
	''' </summary>
	Public WithEvents LimitSwitchesM1Control As XComboBox
	
	' Limit Switch. Junction Box
	Public WithEvents LimitSwitchJunctionBoxG2 As BooleanField
	''' <summary>
	''' Declared WithEvents, like every member here, so methods in this partial class can handle its
	''' events with a Handles clause.
	''' </summary>
	Public WithEvents LimitSwitchJunctionBoxG2Control As XCheckBox
	
	#End Region ' Environment
	
	#Region "Certificates/Records"
	
	' Cert. of compliance
	Public WithEvents CertificateOfComplianceM1 As BooleanField
	Public WithEvents CertificateOfComplianceM1Control As XCheckBox
	
	' 5-point calibration record
	Public WithEvents FivePointCalibrationRecord As BooleanField
	Public WithEvents FivePointCalibrationRecordControl As XCheckBox
	
	' Pressure Test Certificate
	Public WithEvents PressureTestCertificate As BooleanField
	Public WithEvents PressureTestCertificateControl As XCheckBox
	
	#End Region ' Certificates/Records
	
	#Region "Cleaning"
	
	' Material certification
	Public WithEvents MaterialCertification As BooleanField
	Public WithEvents MaterialCertificationControl As XCheckBox
	
	' Oil & Grease free cleaning
	Public WithEvents OilAndGreaseFreeCleaning As BooleanField
	Public WithEvents OilAndGreaseFreeCleaningControl As XCheckBox
	
	#End Region ' Cleaning
	
	#Region "Top Mounted Metering Valve"
	
	''' <summary>
	''' This holds whether the top-mounted metering valve is ordered, with its check box declared
	''' next.
	''' </summary>
	Public WithEvents TopMountedMeteringValve As BooleanField
	Public WithEvents TopMountedMeteringValveControl As XCheckBox
	
	#End Region ' Top Mounted Metering Valve
	
	#Region "PN/Description/Supplier/IsCustom"
	
	' PN
	Public WithEvents xPN As TextField
	''' <summary>
	''' The part number and supplier use single-line text boxes, but the description uses a
	''' multiline box.
	''' </summary>
	Public WithEvents xPNControl As XTextBox
	
	' Description
	Public WithEvents xDescription As TextField
	Public WithEvents xDescriptionControl As XMultilineTextBox
	
	' Supplier
	Public WithEvents xSupplier As TextField
	Public WithEvents xSupplierControl As XTextBox
	
	''' <summary>
	''' The custom flag follows the same field and check-box pairing as the options above.
	''' </summary>
	Public WithEvents IsCustom As BooleanField
	Public WithEvents IsCustomControl As XCheckBox
	
	#End Region ' PN/Description/Supplier/IsCustom
	
End Class
