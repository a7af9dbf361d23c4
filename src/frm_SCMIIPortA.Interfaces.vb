' Collects the signal-processing configuration shown on the form and passes it, one FSP parameter
' at a time, to mod_Events_WriteIntoUSBSendBuffer as "WR" records for the module addressed by
' strctModulePosition. The form also exposes the state of its chk_AddConfigurationToParameters
' check box through an interface property. SendModuleParameters reads the hex-string getters of
' its child controls and concatenates them into one payload per parameter. It writes them in a
' fixed sequence: controller 1, controller 2, static converter, counters, then the high-speed and
' module-to-module multiplexers. Several payloads begin with a flag word built by adding
' mod_Functions_GenerateBitValue results for increasing positions, and the method ends by calling
' further send routines of the form.
Option Explicit On
Imports System.IO.Ports

Namespace Power_Config_Advanced
Partial Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Implements the interface property by reading the check box on each call, so callers always
    ''' get the box's state at that moment and nothing is cached on the form.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Each call below passes "WR", the USI number and module number from strctModulePosition, an
    ''' FSP parameter name and a payload string. Every payload is built from the current state of
    ''' the form's child controls, so those controls must already hold the settings to send. Records
    ''' reach mod_Events_WriteIntoUSBSendBuffer in the order of the calls, so moving a block changes
    ''' the order in which parameters are written.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Scratch flag word, reused for each group of inverted-output flags; each group starts
        ' with a plain assignment, so no value carries over from the previous group.
        Dim lTmp As Long

        lTmp = 0
        ' Flag word for FSP070: position 0 takes the set-value multiplexer's inverted flag and
        ' position 1 the actual-value multiplexer's, and the two results are added.
        lTmp = mod_Functions_GenerateBitValue(0, Me.MuxControlController1SetValue.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(1, Me.MuxControlController1ActualValue.pbInvertedOutput)
        ' The payload is the flag word converted with argument 2, then the actual-value selection,
        ' then the set-value selection, so the field order is the reverse of the bit positions.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTmp, 2) & _
                                                                                                                                                                            Me.MuxControlController1ActualValue.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                            Me.MuxControlController1SetValue.f_sMuxSelectedIndexAsHexValue)
        ' The controller 1 difference multiplier goes out as the control's own hex string, with no
        ' flag prefix.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", Me.DifferenceMultiplierController1.f_sMultiplierAsHexValue)
        ' PI settings and output limits come from the same PiController1Control but are sent as
        ' two separate parameters, FSP072 and then FSP073.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", Me.PiController1Control.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", Me.PiController1Control.f_sPI_ControllerUoLimits)
        ' The comparator payload puts the I-disable thresholds before the P2-enable thresholds;
        ' swapping the operands would swap the fields in the record.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", Me.PiController1Control.f_sI_DisableComparatorThresholds & _
                                                                                                                                                           Me.PiController1Control.f_sP2_EnableComparatorThresholds)
        ' Adder flag word: positions 0 to 3 belong to Adder1Mux1, Adder1Mux2, Adder2Mux1 and
        ' Adder2Mux2, in that order.
        lTmp = mod_Functions_GenerateBitValue(0, Me.MuxControlController1Adder1Mux1.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(1, Me.MuxControlController1Adder1Mux2.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(2, Me.MuxControlController1Adder2Mux1.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(3, Me.MuxControlController1Adder2Mux2.pbInvertedOutput)
        ' After the flag word, the selections are appended from Adder2Mux2 down to Adder1Mux1, the
        ' reverse of their bit positions.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Controller1_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTmp, 2) & _
                                                                                                                                                                                Me.MuxControlController1Adder2Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                Me.MuxControlController1Adder2Mux1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                Me.MuxControlController1Adder1Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                Me.MuxControlController1Adder1Mux1.f_sMuxSelectedIndexAsHexValue)
        ' The adder 2 limits come before the adder 1 limits, the same descending order used for
        ' FSP077.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Controller1_AdderLimits", Me.Adder2Controller1Control.f_sFSPxxx_MinMaxValue_24Bits & _
                                                                                                                                              Me.Adder1Controller1Control.f_sFSPxxx_MinMaxValue_24Bits)

        ' Controller 2 repeats the controller 1 sequence with parameters FSP080 to FSP088 and the
        ' Controller2 controls, keeping the same bit positions and field order.
        lTmp = mod_Functions_GenerateBitValue(0, Me.MuxControlController2SetValue.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(1, Me.MuxControlController2ActualValue.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTmp, 2) & _
                                                                                                                                                                            Me.MuxControlController2ActualValue.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                            Me.MuxControlController2SetValue.f_sMuxSelectedIndexAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", Me.DifferenceMultiplierController2.f_sMultiplierAsHexValue)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", Me.PiController2Control.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", Me.PiController2Control.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", Me.PiController2Control.f_sI_DisableComparatorThresholds & _
                                                                                                                                                           Me.PiController2Control.f_sP2_EnableComparatorThresholds)

        ' Same four-position adder flag layout as controller 1: Adder1Mux1 at 0 through Adder2Mux2
        ' at 3.
        lTmp = mod_Functions_GenerateBitValue(0, Me.MuxControlController2Adder1Mux1.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(1, Me.MuxControlController2Adder1Mux2.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(2, Me.MuxControlController2Adder2Mux1.pbInvertedOutput)
        lTmp = lTmp + mod_Functions_GenerateBitValue(3, Me.MuxControlController2Adder2Mux2.pbInvertedOutput)
        ' As with FSP077, the selections follow the flag word from Adder2Mux2 down to Adder1Mux1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Controller2_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTmp, 2) & _
                                                                                                                                                                                Me.MuxControlController2Adder2Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                Me.MuxControlController2Adder2Mux1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                Me.MuxControlController2Adder1Mux2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                Me.MuxControlController2Adder1Mux1.f_sMuxSelectedIndexAsHexValue)
        ' The adder 2 limits again precede the adder 1 limits.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_Controller2_AdderLimits", Me.Adder2Controller2Control.f_sFSPxxx_MinMaxValue_24Bits & _
                                                                                                                                              Me.Adder1Controller2Control.f_sFSPxxx_MinMaxValue_24Bits)

        ' The three static-converter shift values are separate parameters: FSP100 from the
        ' system-1 getter, FSP101 from the system-2 getter and FSP102 from the global shift.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_SR_0_degree_L1_L3_Shift_Value", Me.StaticConverterControl1.f_sFSPxxx_SR_System_1__L1_L3_Shift_Value)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_SR_30_degree_L1_L3_Shift_Value", Me.StaticConverterControl1.f_sFSPxxx_SR_System_2__L1_L3_Shift_Value)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP102_SR_Global_Shift_Value", Me.StaticConverterControl1.f_sFSPxxx_GlobalShift)
        ' Flags for FSP103: position 0 is this form's three-phase-sync check box and position 1 is
        ' the sync-edge flag of StaticConverterControl1. The converted word is prefixed to that
        ' control's own config word.
        lTmp = mod_Functions_GenerateBitValue(0, chk_SourceThreePhaseSync.Checked)
        lTmp = lTmp + mod_Functions_GenerateBitValue(1, StaticConverterControl1.pbSyncEdgeMux)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP103_SR_Configword", mod_Convert_LongToHexString(lTmp, 2) & Me.StaticConverterControl1.f_sFSPxxx_ConfigWord)

        ' Four counter fields, converted with argument 2 each and sent in this order: reclosing
        ' blocking time, blocking time before controller enable, wait time 2, capacitor charging
        ' time. Val reads the leading number and stops at other text, so "12 ms" gives 12 and an
        ' empty box gives 0. CInt rounds halves to even, so "2.5" becomes 2 and "3.5" becomes 4. A
        ' number outside the Int32 range makes CInt throw OverflowException, which leaves the
        ' method after the earlier writes have already been made.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert_LongToHexString(CInt(Val(Me.tbo_BlockingTimeForReclosing.Text)), 2) & _
                                                                                                                                        mod_Convert_LongToHexString(CInt(Val(Me.tbo_BlockingTimeBeforeControllerEnables.Text)), 2) & _
                                                                                                                                        mod_Convert_LongToHexString(CInt(Val(Me.tbo_WaitTime2Value.Text)), 2) & _
                                                                                                                                        mod_Convert_LongToHexString(CInt(Val(Me.tbo_ChargingTimeForTheCapacitorBank.Text)), 2))

        ' FSP114 is written before FSP113, and its four input selections run from control 4 down
        ' to control 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP114_Highspeed_SourceSelectionMultiplexer", Me.HighspeedInputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighspeedInputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighspeedInputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighspeedInputMuxControl1.f_sMuxSelectedIndexAsHexValue)
        ' Back-channel payload with six fields: output selections 4 down to 1, followed by pre-mux
        ' out 2 and then out 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_Backchannel_SourceSelectionMultiplexer", Me.HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                             Me.HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue)

        ' Slave-to-master payload: four selections from 4 down to 1, then the two ADC selections
        ' with 2 before 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer", Me.BtB_SlaveToMasterMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_SlaveToMasterMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_SlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_SlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_ADCSlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_ADCSlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue)
        ' Master-to-slave uses the same six-field layout as FSP115, drawn from the MasterToSlave
        ' controls.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer", Me.BtB_MasterToSlaveMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_MasterToSlaveMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_MasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_MasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_ADCMasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                                                                                    Me.BtB_ADCMasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue)

        ' After all the FSP records, the remaining settings are sent through the form's own
        ' routines in this order: set value A, set values B to D, interlock masks, the interlock
        ' multiplexer and finally the DAC data.
        Call btn_WriteSetValueA_Click()

        Call SEND_tbo_SetValueB_Click()
        Call SEND_tbo_SetValueC_Click()
        Call SEND_tbo_SetValueD_Click()

        Call WriteFSP011_InterlockMasksConfiguration()
        Call WriteFSP064_InterlockSelectMUX()

        Call SET_DAC_DATA()

    End Sub
End Class
End Namespace
