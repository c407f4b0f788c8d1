Imports System.Xml.Serialization
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports Engine
Imports CalsaNexInterfaces
Imports CalsaNexInterfaces.PartSelectorService

Partial Public Class PressureTransducerClass
    Inherits ConfiguratorProject
    ''' <summary>
    ''' Recomputes the whole transducer configuration each time a child field changes, so every call
    ''' works from the current selections and not from earlier results. It first flags whether the
    ''' chosen schematic allows the function. It then shows, hides and unlocks fields according to
    ''' the custom flag. For standard parts it narrows the range lists and output signals by series
    ''' and units, then builds the part number and description as segments in a fixed order: series,
    ''' range, output, connector, fitting, then sorted option letters. Last it picks the adapter
    ''' from the fitting and the schematic; custom parts skip the whole build and keep whatever the
    ''' user typed.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object)
        ' Only the schematics listed with True enable the function. The explicit False cases give
        ' the same result as Case Else, so any schematic not listed here stays disallowed until it
        ' is added with True.
        Select Case xFunctionality.ValueAsType
            Case Schem.TOnOffP_2Function
                xAllowFunctionality.Value = True
            Case Schem.TOnOffP_2FunctionVac
                xAllowFunctionality.Value = True
            Case Schem.TOnOffP_2FunctionLP
                xAllowFunctionality.Value = True
            Case Schem.TOnOffP_2FunctionNO
                xAllowFunctionality.Value = True
            Case Schem.TOnOffP_2FunctionVacNO
                xAllowFunctionality.Value = True
            Case Schem.TOnOffP_2FunctionLP_NO
                xAllowFunctionality.Value = True
            Case Schem.TOnOffFillP_2Function
                xAllowFunctionality.Value = False
            Case Schem.TOnOffFillP_2FunctionVac
                xAllowFunctionality.Value = False
            Case Schem.TOnOffFillP_2FunctionLP
                xAllowFunctionality.Value = False
            Case Schem.TNoFunctionSelected
                xAllowFunctionality.Value = False
            Case Schem.TOnOffPTCut_2Function
                xAllowFunctionality.Value = True
            Case Schem.TOnOffPTCutVac_2Function
                xAllowFunctionality.Value = True
            Case Schem.TOnOffPCVac_2Function
                xAllowFunctionality.Value = True
            Case Schem.TOnOffPTCVac_2Function
                xAllowFunctionality.Value = True
            Case Schem.TOnOffPTCLP_2Function
                xAllowFunctionality.Value = True
            Case Schem.TEndOrificeFixed_OrificeTrans_ForwardCheckVLV
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFixed_OrificeTrans_Filter
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFixed_Filter_OrificeTrans
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFixed_ForwardCheck_OrificeTrans
                xAllowFunctionality.Value = False
            Case Schem.TOrificeFixed_OrificeTrans_PressureTrans
                xAllowFunctionality.Value = True
            Case Schem.TOrificeFixed_PressureTrans_OrificeTrans
                xAllowFunctionality.Value = True
            Case Schem.TCheckOnOff_OrificeTrans_PressureTrans
                xAllowFunctionality.Value = False
            Case Schem.TCheckOnOff_PressureTrans_OrificeTrans
                xAllowFunctionality.Value = False
            Case Schem.TForwardControlVLV_OrificeTrans_PressureTrans
                xAllowFunctionality.Value = False
            Case Schem.TForwardControlVLV_PressureTrans_OrificeTrans
                xAllowFunctionality.Value = False
            Case Schem.TBothOrificeFlowControlVFD
                xAllowFunctionality.Value = False
            Case Schem.TOrificeTransFlowControl_EndOrificeCheck_VFD
                xAllowFunctionality.Value = True
            Case Schem.TOrificeTransFlowControl_VstepCheck_VFD
                xAllowFunctionality.Value = True
            Case Schem.TOrificeTransFlowControl_CheckOnOff_VFD
                xAllowFunctionality.Value = True
            Case Schem.TEndOrificeCheckOnOffVFD
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeCheckRegularOperationVFD
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeCheckVstep50Step10VFD
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFlowControl_CheckOnOff_VFD
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFlowControl_RegularOperation_VFD
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFlowControl_Vstep50Step10_VFD
                xAllowFunctionality.Value = False
            Case Schem.TOrificeFixedFlowControl_EndOrificeCheck_VFD
                xAllowFunctionality.Value = True
            Case Schem.TOrificeFixedFlowControl_VstepCheck_VFD
                xAllowFunctionality.Value = True
            Case Schem.TOrificeFixedFlowControl_CheckOnOff_VFD
                xAllowFunctionality.Value = True
            Case Schem.TEndOrificeFixedCheckOnOffVFD
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFixedCheckRegularOperationVFD
                xAllowFunctionality.Value = False
            Case Schem.TEndOrificeFixedCheckVstep50Step10VFD
                xAllowFunctionality.Value = False
            Case Else
                xAllowFunctionality.Value = False
        End Select
        ' Custom parts hide every standard selection field. For standard parts these lines first
        ' make them all visible, and the branch below then hides the range lists, connector and
        ' cable fields that do not apply.
        Series.Visible = Not IsCustom.Value
        PressureRangeUnits.Visible = Not IsCustom.Value
        PressureRangePSIGauge.Visible = Not IsCustom.Value
        PressureRangePSIAbsolute.Visible = Not IsCustom.Value
        PressureRangeBARGauge.Visible = Not IsCustom.Value
        PressureRangeBARAbsolute.Visible = Not IsCustom.Value
        PressureRangeMPaGauge.Visible = Not IsCustom.Value
        PressureRangekPaGauge.Visible = Not IsCustom.Value
        PressureRangeKGCMGauge.Visible = Not IsCustom.Value
        OutputSignal.Visible = Not IsCustom.Value
        ElectricalConnector.Visible = Not IsCustom.Value
        TubeFittings.Visible = Not IsCustom.Value
        CleanedToASMEB40.Visible = Not IsCustom.Value
        CalibrationCertificate.Visible = Not IsCustom.Value
        QACertificate.Visible = Not IsCustom.Value
        MaterialTestCertificate.Visible = Not IsCustom.Value
        AddCable.Visible = Not IsCustom.Value
        CableLength.Visible = Not IsCustom.Value
        ' The result fields can be edited only for custom parts. The build below is skipped when
        ' IsCustom is true, so values typed into these fields survive later changes to other
        ' fields.
        xPN.Enabled = IsCustom.Value
        xDescription.Enabled = IsCustom.Value
        xSupplier.Enabled = IsCustom.Value
        ' The adapter is cleared on every call, so it stays empty for custom parts and for any
        ' fitting not matched further down. It is set again only at the end of the standard
        ' branch.
        xAdapterID.Value = ""
        'ValueRange Series = E 1 to 5 DC
        'ValueRange Series = S 0 to 5 and 0 to 10 DC...
        If IsCustom.Value = False Then
            ' At most one range list stays visible: the one whose units text equals the selection.
            ' If no units are chosen, or the text matches none of these seven, all range lists are
            ' hidden.
            PressureRangePSIGauge.Visible = (PressureRangeUnits.Value = "psi Gauge")
            PressureRangePSIAbsolute.Visible = (PressureRangeUnits.Value = "psi Absolute")
            PressureRangeBARGauge.Visible = (PressureRangeUnits.Value = "bar Gauge")
            PressureRangeBARAbsolute.Visible = (PressureRangeUnits.Value = "bar Absolute")
            PressureRangeMPaGauge.Visible = (PressureRangeUnits.Value = "MPa Gauge")
            PressureRangekPaGauge.Visible = (PressureRangeUnits.Value = "kPa Gauge")
            PressureRangeKGCMGauge.Visible = (PressureRangeUnits.Value = "kg/cm^2 Gauge")


            ' Voltage outputs are enabled per series: 1 to 5 V only for E Model, and 0 to 5 V and
            ' 0 to 10 V only for S Model. The 4 to 20 mA item is not touched here, so it keeps its
            ' existing enabled state. These lines change only whether items are enabled; they do
            ' not change the OutputSignal value already selected.
            OutputSignal.ValueList.GetItemWithPropertyValue("Item", "1 to 5 V (dc)").IsEnabled = (Series.Value = "E Model")
            OutputSignal.ValueList.GetItemWithPropertyValue("Item", "0 to 5 V (dc)").IsEnabled = (Series.Value = "S Model")
            OutputSignal.ValueList.GetItemWithPropertyValue("Item", "0 to 10 V (dc)").IsEnabled = (Series.Value = "S Model")

            ' Only S Model lets the user pick a connector. For E Model the field is hidden and set
            ' to a fixed value further down.
            ElectricalConnector.Visible = (Series.Value = "S Model")

            Select Case Series.ValueAsText
                Case "S Model"
                    ' A cable can be added only with one of the two direct-wire connectors. Hiding
                    ' the option is not enough, because the option letters below read
                    ' AddCable.Value and not its visibility, so the value is also forced to False
                    ' while the option is hidden.
                    AddCable.Visible = (ElectricalConnector.Value = "Direct wire 4 ft (1.5 m) cable, IP67/NEMA 4") Or (ElectricalConnector.Value = "Direct wire 4 ft (1.5 m) cable, IP68/NEMA 5 zero and span not adjustable")
                    If AddCable.Visible = False Then
                        AddCable.Value = False
                    End If
                    ' The cable length is shown only while the add-cable option is both visible
                    ' and checked.
                    CableLength.Visible = AddCable.Value And AddCable.Visible
                    'Row to handle strange request
                Case "E Model"
                    ' E Model forces the connector to the conduit variant. That text matches none
                    ' of the connector cases below, so an E Model part number gets no connector
                    ' segment, while the description still names the connector.
                    ElectricalConnector.Value = "1/2 in. male NPT conduit with 6 ft (1.8 m) shielded cable, IP67/NEMA 4X"
            End Select

            ' The description, and the part number two lines down, are assigned here rather than
            ' appended to. This discards the result of the previous call before the segments are
            ' added again.
            xDescription.Value = "PRESSURE TRANSDUCER, " + Series.Value

            ' Every standard part gets the same fixed supplier string.
            xSupplier.Value = "BELVOTRA"
            ' This is the base prefix, and each Select below appends one dash-separated segment to
            ' it. For example, S Model turns "PTI" into "PTI-S".
            xPN.Value = "PTI"

            ' A series outside these two cases adds no segment, so the part number stays at the
            ' bare prefix.
            Select Case Series.ValueAsText
                Case "S Model"
                    xPN.Value += "-S"
                Case "E Model"
                    xPN.Value += "-E"
            End Select

            ' Only the range list that matches the chosen units is read. The description joins the
            ' range text and the unit text with no space: "0 to 100" with "psi Gauge" appends ", 0
            ' to 100psi Gauge".
            Select Case PressureRangeUnits.ValueAsText
                Case "psi Gauge"
                    xDescription.Value += ", " + PressureRangePSIGauge.Value + PressureRangeUnits.Value


                    ' Each range label maps to a fixed code, and a label missing from this list
                    ' appends nothing, so the part number then has no range segment. For example,
                    ' "0 to 100" appends "-NG100", giving "PTI-S-NG100".
                    Select Case PressureRangePSIGauge.ValueAsText
                        Case "VACUUM to 0"
                            xPN.Value += "-NC0"
                        Case "VACUUM to 30"
                            xPN.Value += "-NC30"
                        Case "VACUUM to 60"
                            xPN.Value += "-NC60"
                        Case "VACUUM to 100"
                            xPN.Value += "-NC100"
                        Case "VACUUM TO 160"
                            xPN.Value += "-NC160"
                        Case "VACUUM TO 200"
                            xPN.Value += "-NC200"
                        Case "VACUUM TO 300"
                            xPN.Value += "-NC300"
                        Case "0 to 5"
                            xPN.Value += "-NG5"
                        Case "0 to 10"
                            xPN.Value += "-NG10"
                        Case "0 to 15"
                            xPN.Value += "-NG15"
                        Case "0 to 25"
                            xPN.Value += "-NG25"
                        Case "0 to 30"
                            xPN.Value += "-NG30"
                        Case "0 to 50"
                            xPN.Value += "-NG50"
                        Case "0 to 60"
                            xPN.Value += "-NG60"
                        Case "0 to 100"
                            xPN.Value += "-NG100"
                        Case "0 to 160"
                            xPN.Value += "-NG160"
                        Case "0 to 200"
                            xPN.Value += "-NG200"
                        Case "0 to 250"
                            xPN.Value += "-NG250"
                        Case "0 to 300"
                            xPN.Value += "-NG300"
                        Case "0 to 400"
                            xPN.Value += "-NG400"
                        Case "0 to 500"
                            xPN.Value += "-NG500"
                        Case "0 to 600"
                            xPN.Value += "-NG600"
                        Case "0 to 750"
                            xPN.Value += "-NG750"
                        Case "0 to 1000"
                            xPN.Value += "-NG1000"
                        Case "0 to 1500"
                            xPN.Value += "-NG1500"
                    End Select

                ' Absolute ranges have their own list and their own code family. For example, "0
                ' to 15" appends "-NA15", not the "-NG15" of the gauge list.
                Case "psi Absolute"
                    xDescription.Value += ", " + PressureRangePSIAbsolute.Value + PressureRangeUnits.Value

                    Select Case PressureRangePSIAbsolute.ValueAsText
                        Case "0 to 15"
                            xPN.Value += "-NA15"
                        Case "0 to 25"
                            xPN.Value += "-NA25"
                        Case "0 to 50"
                            xPN.Value += "-NA50"
                        Case "0 to 100"
                            xPN.Value += "-NA100"
                        Case "0 to 250"
                            xPN.Value += "-NA250"
                        Case "0 to 500"
                            xPN.Value += "-NA500"
                    End Select
                Case "bar Gauge"
                    xDescription.Value += ", " + PressureRangeBARGauge.Value + PressureRangeUnits.Value

                    ' Fractional ranges drop the leading zero in their code. "0 to 0.6" appends
                    ' "-AG.6", while a whole value such as "0 to 1" appends "-AG1".
                    Select Case PressureRangeBARGauge.ValueAsText
                        Case "VACUUM to 0"
                            xPN.Value += "-AC0"
                        Case "VACUUM to 0.6"
                            xPN.Value += "-AC.6"
                        Case "VACUUM to 3"
                            xPN.Value += "-AC3"
                        Case "VACUUM to 5"
                            xPN.Value += "-AC5"
                        Case "VACUUM to 9"
                            xPN.Value += "-AC9"
                        Case "VACUUM to 15"
                            xPN.Value += "-AC15"
                        Case "VACUUM to 25"
                            xPN.Value += "-AC25"
                        Case "0 to 0.1"
                            xPN.Value += "-AG.1"
                        Case "0 to 0.16"
                            xPN.Value += "-AG.16"
                        Case "0 to 0.25"
                            xPN.Value += "-AG.25"
                        Case "0 to 0.4"
                            xPN.Value += "-AG.4"
                        Case "0 to 0.6"
                            xPN.Value += "-AG.6"
                        Case "0 to 1"
                            xPN.Value += "-AG1"
                        Case "0 to 1.6"
                            xPN.Value += "-AG1.6"
                        Case "0 to 2.5"
                            xPN.Value += "-AG2.5"
                        Case "0 to 4"
                            xPN.Value += "-AG4"
                        Case "0 to 6"
                            xPN.Value += "-AG6"
                        Case "0 to 10"
                            xPN.Value += "-AG10"
                        Case "0 to 16"
                            xPN.Value += "-AG16"
                        Case "0 to 25"
                            xPN.Value += "-AG25"
                        Case "0 to 40"
                            xPN.Value += "-AG40"
                        Case "0 to 60"
                            xPN.Value += "-AG60"
                        Case "0 to 100"
                            xPN.Value += "-AG100"
                    End Select
                Case "bar Absolute"
                    xDescription.Value += ", " + PressureRangeBARAbsolute.Value + PressureRangeUnits.Value

                    Select Case PressureRangeBARAbsolute.ValueAsText
                        Case "0 to 0.25"
                            xPN.Value += "-AA.25"
                        Case "0 to 0.4"
                            xPN.Value += "-AA.4"
                        Case "0 to 0.6"
                            xPN.Value += "-AA.6"
                        Case "0 to 1"
                            xPN.Value += "-AA1"
                        Case "0 to 1.6"
                            xPN.Value += "-AA1.6"
                        Case "0 to 2.5"
                            xPN.Value += "-AA2.5"
                        Case "0 to 4"
                            xPN.Value += "-AA4"
                        Case "0 to 6"
                            xPN.Value += "-AA6"
                        Case "0 to 10"
                            xPN.Value += "-AA10"
                        Case "0 to 16"
                            xPN.Value += "-AA16"
                    End Select
                Case "MPa Gauge"
                    xDescription.Value += ", " + PressureRangeMPaGauge.Value + PressureRangeUnits.Value

                    Select Case PressureRangeMPaGauge.ValueAsText
                        Case "VACUUM to 0"
                            xPN.Value += "-MC0"
                        Case "VACUUM to 0.06"
                            xPN.Value += "-MC.06"
                        Case "VACUUM to 0.15"
                            xPN.Value += "-MC.15"
                        Case "VACUUM to 0.3"
                            xPN.Value += "-MC.3"
                        Case "VACUUM to 0.6"
                            xPN.Value += "-MC.6"
                        Case "VACUUM to 0.9"
                            xPN.Value += "-MC.9"
                        Case "VACUUM to 1.5"
                            xPN.Value += "-MC1.5"
                        Case "VACUUM to 2.5"
                            xPN.Value += "-MC2.5"
                        Case "0 to 0.04"
                            xPN.Value += "-MG.04"
                        Case "0 to 0.06"
                            xPN.Value += "-MG.06"
                        Case "0 to 0.1"
                            xPN.Value += "-MG.1"
                        Case "0 to 0.16"
                            xPN.Value += "-MG.16"
                        Case "0 to 0.25"
                            xPN.Value += "-MG.25"
                        Case "0 to 0.4"
                            xPN.Value += "-MG.4"
                        Case "0 to 0.6"
                            xPN.Value += "-MG.6"
                        Case "0 to 1"
                            xPN.Value += "-MG1"
                        Case "0 to 1.6"
                            xPN.Value += "-MG1.6"
                        Case "0 to 2.5"
                            xPN.Value += "-MG2.5"
                        Case "0 to 4"
                            xPN.Value += "-MG4"
                        Case "0 to 6"
                            xPN.Value += "-MG6"
                        Case "0 to 10"
                            xPN.Value += "-MG10"
                    End Select
                Case "kPa Gauge"
                    xDescription.Value += ", " + PressureRangekPaGauge.Value + PressureRangeUnits.Value

                    ' The codes repeat the upper range value, except the largest range: "0 to
                    ' 10000" appends "-JG10K".
                    Select Case PressureRangekPaGauge.ValueAsText
                        Case "VACUUM to 0"
                            xPN.Value += "-JC0"
                        Case "VACUUM to 60"
                            xPN.Value += "-JC60"
                        Case "VACUUM to 300"
                            xPN.Value += "-JC300"
                        Case "VACUUM to 500"
                            xPN.Value += "-JC500"
                        Case "VACUUM to 900"
                            xPN.Value += "-JC900"
                        Case "VACUUM to 1500"
                            xPN.Value += "-JC1500"
                        Case "0 to 40"
                            xPN.Value += "-JG40"
                        Case "0 to 60"
                            xPN.Value += "-JG60"
                        Case "0 to 100"
                            xPN.Value += "-JG100"
                        Case "0 to 160"
                            xPN.Value += "-JG160"
                        Case "0 to 250"
                            xPN.Value += "-JG250"
                        Case "0 to 400"
                            xPN.Value += "-JG400"
                        Case "0 to 600"
                            xPN.Value += "-JG600"
                        Case "0 to 1000"
                            xPN.Value += "-JG1000"
                        Case "0 to 1600"
                            xPN.Value += "-JG1600"
                        Case "0 to 2500"
                            xPN.Value += "-JG2500"
                        Case "0 to 4000"
                            xPN.Value += "-JG4000"
                        Case "0 to 6000"
                            xPN.Value += "-JG6000"
                        Case "0 to 10000"
                            xPN.Value += "-JG10K"
                    End Select
                Case "kg/cm^2 Gauge"
                    xDescription.Value += ", " + PressureRangeKGCMGauge.Value + PressureRangeUnits.Value

                    Select Case PressureRangeKGCMGauge.ValueAsText
                        Case "VACUUM to 0"
                            xPN.Value += "-CC0"
                        Case "VACUUM to 0.6"
                            xPN.Value += "-CC.6"
                        Case "VACUUM to 1"
                            xPN.Value += "-CC1"
                        Case "VACUUM to 1.6"
                            xPN.Value += "-CC1.6"
                        Case "VACUUM to 3"
                            xPN.Value += "-CC3"
                        Case "VACUUM to 4"
                            xPN.Value += "-CC4"
                        Case "VACUUM to 5"
                            xPN.Value += "-CC5"
                        Case "VACUUM to 9"
                            xPN.Value += "-CC9"
                        Case "VACUUM to 15"
                            xPN.Value += "-CC15"
                        Case "VACUUM to 25"
                            xPN.Value += "-CC25"
                        Case "0 to 0.6"
                            xPN.Value += "-CG.6"
                        Case "0 to 1"
                            xPN.Value += "-CG1"
                        Case "0 to 1.6"
                            xPN.Value += "-CG1.6"
                        Case "0 to 2.5"
                            xPN.Value += "-CG2.5"
                        Case "0 to 4"
                            xPN.Value += "-CG4"
                        Case "0 to 6"
                            xPN.Value += "-CG6"
                        Case "0 to 10"
                            xPN.Value += "-CG10"
                        Case "0 to 16"
                            xPN.Value += "-CG16"
                        Case "0 to 25"
                            xPN.Value += "-CG25"
                        Case "0 to 40"
                            xPN.Value += "-CG40"
                        Case "0 to 60"
                            xPN.Value += "-CG60"
                        Case "0 to 100"
                            xPN.Value += "-CG100"
                    End Select
            End Select

            ' Each output signal adds one digit segment; for example, 4 to 20 mA gives
            ' "PTI-S-NG100-1". The connector segment next reuses the same digits, so what a digit
            ' means depends on its position in the part number.
            Select Case OutputSignal.ValueAsText
                Case "4 to 20 mA"
                    xPN.Value += "-1"
                Case "0 to 5 V (dc)"
                    xPN.Value += "-2"
                Case "0 to 10 V (dc)"
                    xPN.Value += "-3"
                Case "1 to 5 V (dc)"
                    xPN.Value += "-4"
            End Select
            ' The output text is appended to the description even when no code matched above. For
            ' an unlisted signal, the description therefore carries a value the part number does
            ' not.
            xDescription.Value += ", " + OutputSignal.Value

            ' The connector codes do not follow the order of the list. For example, the M12
            ' circular connector appends "-1", giving "PTI-S-NG100-1-1".
            Select Case ElectricalConnector.ValueAsText
                Case "4-pin circular connector, M12 x 1, IP67/NEMA 4"
                    xPN.Value += "-1"
                Case "Bendix 4-pin MIL plug, IP67/NEMA 4"
                    xPN.Value += "-3"
                Case "Bendix 6-pin MIL plug, IP67/NEMA 4"
                    xPN.Value += "-8"
                Case "Direct wire 4 ft (1.5 m) cable, IP67/NEMA 4"
                    xPN.Value += "-2"
                Case "Direct wire 4 ft (1.5 m) cable, IP68/NEMA 5 zero and span not adjustable"
                    xPN.Value += "-7"
                Case "L-plug, 1/2 in. female conduit, DIN EN175301-803, IP65/NEMA 5"
                    xPN.Value += "-6"
                Case "L-plug, PG9 cable gland, DIN EN175301-803, IP65/NEMA 5"
                    xPN.Value += "-5"
            End Select
            ' The connector text always goes into the description, including the value forced for
            ' E Model.
            xDescription.Value += ", " + ElectricalConnector.Value

            ' A fitting outside these two adds no part-number segment, and it also leaves the
            ' adapter empty at the end.
            Select Case TubeFittings.ValueAsText
                Case "1/4 in."
                    xPN.Value += "-AQ"
                Case "6 mm"
                    xPN.Value += "-AS"
            End Select

            ' For example, "1/4 in." appends "-AQ", giving "PTI-S-NG100-1-1-AQ", and adds ", 1/4
            ' in. TUBE FITTING" to the description.
            xDescription.Value += ", " + TubeFittings.Value + " TUBE FITTING"

            'PN handling


            Dim optionLetters As New List(Of String)

            ' Each checked option adds one letter to optionLetters, and each letter later becomes a
            ' trailing part-number segment. Options add nothing to the description.
            If CleanedToASMEB40.Value = True Then
                optionLetters.Add("A")
            End If

            If CalibrationCertificate.Value = True Then
                optionLetters.Add("C")
            End If

            If QACertificate.Value = True Then
                optionLetters.Add("D")
            End If

            If MaterialTestCertificate.Value = True Then
                optionLetters.Add("E")
            End If

            ' At most one cable letter is added. It is added only if AddCable is still true after
            ' the visibility rule above, and a length outside these three adds no letter.
            If AddCable.Value = True Then
                Select Case CableLength.ValueAsText
                    Case "9 ft."
                        optionLetters.Add("T")
                    Case "16 ft."
                        optionLetters.Add("Y")
                    Case "32 ft."
                        optionLetters.Add("Z")
                End Select
            End If

            ' Sorting puts the suffixes in alphabetical order regardless of the order in which the
            ' letters were collected. The same set of options therefore always produces the same
            ' part number.
            optionLetters.Sort()

            For Each optionLetter As String In optionLetters
                ' Each letter becomes a separate dash-separated segment. For example, with the
                ' cleaning and calibration certificate options checked, "PTI-S-NG100-1-1-AQ"
                ' becomes "PTI-S-NG100-1-1-AQ-A-C".
                xPN.Value = xPN.ValueAsType + "-" + optionLetter
            Next

            ' The adapter depends on the fitting and on whether Utils.IsEnd returns true for the
            ' selected schematic. With "1/4 in." it is Adapter1S4 when IsEnd is true and
            ' Adapter2S4 otherwise; "6 mm" chooses between Adapter16MM and Adapter26MM in the same
            ' way.
            Select Case TubeFittings.ValueAsText
                Case "1/4 in."
                    If Utils.IsEnd(xFunctionality.Value) Then
                        xAdapterID.Value = "Adapter1S4"
                    Else
                        xAdapterID.Value = "Adapter2S4"
                    End If

                Case "6 mm"
                    If Utils.IsEnd(xFunctionality.Value) Then
                        xAdapterID.Value = "Adapter16MM"
                    Else
                        xAdapterID.Value = "Adapter26MM"
                    End If

            End Select
        End If
    End Sub


End Class
