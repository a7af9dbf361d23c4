Imports ACU_Controls.clsPWM
Imports ACU_Controls.clsPWM.PWM_PulseSizes

Imports Power_Config_Advanced.Power_Supply_Module
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_TS1MU1PortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Reads the checkbox state at the moment it is queried, so callers see the current user choice
    ''' rather than a cached value.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Queues every parameter block of this module as "WR" entries, each addressed by
    ''' strctModulePosition.iUSINr and iModuleNr. The order of the calls below is the order in which
    ''' the entries enter the USB send buffer.
    ''' </summary>
    Private Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim Send As Long = 0
        Dim sSum As String = ""
        ' A charging time of zero or less makes the user choose: Yes replaces the text with 5
        ' before it is sent. No leaves the value as typed, and it is still written in the FSP060
        ' block below.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If
        ' The FSP060 payload joins four hex fields in this order: the reclosing blocking time, the
        ' blocking time before the controller enables, a constant 1, and the capacitor charging
        ' time. Each field is formatted with a width argument of 2.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter_USI_Slave_1", mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        ' Both the comparator threshold and the sample-and-hold selection come from
        ' TS1MU1SetValGenControl. The FSP062 payload joins two one-width fields: the sample source
        ' index first, then the set-value selection index.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_HS_ComparatorThrs_USI_Slave_1", TS1MU1SetValGenControl.f_sS_H_CompThrs)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_SampleAndHold_inputsSel_USI_Slave_1", mod_Convert_LongToHexString(TS1MU1SetValGenControl.pi_mco_Val2Sample_SelectedIndex, 1) & mod_Convert_LongToHexString(TS1MU1SetValGenControl.pi_mco_FSPSetValueSel_SelectedIndex, 1))

        ' Send holds the inverted-output flags of controller 1: position 0 for the set-value
        ' multiplexer and position 1 for the actual-value multiplexer, added together. For
        ' example, with both flags set, the two generated values are summed before formatting.
        Send = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C1.pbInvertedOutput)
        Send += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C1.pbInvertedOutput)
        ' This flag field comes first in the FSP070 payload, followed by the actual-value
        ' selection index and then the set-value selection index. The same layout is used for
        ' controller 2 in FSP080.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_InputSourceSelectionMultiplexer_USI_Slave_1", mod_Convert_LongToHexString(Send, 2) & MuxControl_ActVal_C1.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C1.f_sMuxSelectedIndexAsHexValue)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_DifferenceCalculatorMultiplier_USI_Slave_1", DifferenceMultiplierController1.f_sMultiplierAsHexValue)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings_USI_Slave_1", PiController1Control.f_sPI_ControllerSettings)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits_USI_Slave_1", PiController1Control.f_sPI_ControllerUoLimits)
        ' In the FSP074 payload the I-disable thresholds come before the P2-enable thresholds.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits_USI_Slave_1", PiController1Control.f_sI_DisableComparatorThresholds & PiController1Control.f_sP2_EnableComparatorThresholds)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_C1_SlopeLimiter_USI_Slave_1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_USI_Slave_1_C1_ADC_CompVal_DorF_Sel", MuxControlADC_ActVal_C1.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C1.f_sMuxSelectedIndexAsHexValue)

        ' Send is overwritten here with the flags of controller 2, using the same bit positions as
        ' controller 1.
        Send = mod_Functions_GenerateBitValue(0, MuxControl_SetVal_C2.pbInvertedOutput)
        Send += mod_Functions_GenerateBitValue(1, MuxControl_ActVal_C2.pbInvertedOutput)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(Send, 2) & MuxControl_ActVal_C2.f_sMuxSelectedIndexAsHexValue & MuxControl_SetVal_C2.f_sMuxSelectedIndexAsHexValue)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", DifferenceMultiplierController2.f_sMultiplierAsHexValue)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", PiController2Control.f_sPI_ControllerSettings)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", PiController2Control.f_sPI_ControllerUoLimits)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", PiController2Control.f_sI_DisableComparatorThresholds & PiController2Control.f_sP2_EnableComparatorThresholds)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_C2_SlopeLimiter_USI_Slave_1", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP088_USI_Slave_1_C2_ADC_CompVal_DorF_Sel", MuxControlADC_ActVal_C2.f_sMuxSelectedIndexAsHexValue & MuxControlADC_SetVal_C2.f_sMuxSelectedIndexAsHexValue)

        ' The PLL values are recalculated before the PWM configuration, limits and inhibit strings
        ' are read, so those strings reflect the current PWM control settings.
        PwmControlVariableFrequenz_TS1MU1.ps_CalcPLLValues()
        sSum = PwmControlVariableFrequenz_TS1MU1.f_sPWM_Config_23to0()
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_USI_Slave_1_PWM_Config", sSum)
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP091_USI_Slave_1_PWMLimits", PwmControlVariableFrequenz_TS1MU1.f_sPWMLimits())
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_USI_Slave_1_PWMInhibitValue", PwmControlVariableFrequenz_TS1MU1.f_sPWMInhibitValue())

        ' The PLL values are recalculated again before the phase-shift string is read. This first
        ' FSP093 write ends with the byte "00".
        PwmControlVariableFrequenz_TS1MU1.ps_CalcPLLValues()
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", PwmControlVariableFrequenz_TS1MU1.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ' Send is reset to zero because it still holds the controller 2 multiplexer flags.
        Send = 0
        If PwmControlVariableFrequenz_TS1MU1.pbHighPresicionModeActive = True Then
            ' Bit 0 is set only when the high precision mode is active.
            Send += Convert.ToInt32(1)
        End If
        ' 16 is always added. This gives 17 when high precision is active and 16 when it is not.
        Send += Convert.ToInt32(16)

        ' FSP093 is queued a second time with the same phase-shift string, now followed by the
        ' flag byte from Send instead of "00".
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_USI_Slave_1_PWM_PhaseShift_Reconf", PwmControlVariableFrequenz_TS1MU1.f_sPWM_PLLPhaseShift_ReConfig & mod_Convert_LongToHexString(Send, 2))
        ' A leading "0" is placed in front of the PWM set-value multiplexer index to build the
        ' FSP094 payload.
        Call mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP094_USI_Slave_1_PWM_SetValSelector", "0" & MuxControlSetPWM_Value.f_sMuxSelectedIndexAsHexValue())

        ' The DAC, high-speed, set value, interlock mask and digital filter blocks are queued by
        ' the form's own methods after the PWM blocks.
        WriteDAC_Settings()

        WriteHighSpeedParam()
        ' The click handlers are called directly without arguments, so set values A to D are
        ' queued in the same way as pressing their buttons.
        btn_WriteSetValueA_Click()
        btn_WriteSetValueB_Click()
        btn_WriteSetValueC_Click()
        btn_WriteSetValueD_Click()

        WriteFSP011_InterlockMasksConfiguration()

        WriteFSP094_DigitalFilterSettings()
    End Sub


End Class
End Namespace
