' Turns the settings on this form's tabs into hex-string payloads and queues each one as a "WR"
' record for the module. Every record goes through mod_Events_WriteIntoUSBSendBuffer, addressed by
' the USI number and module number in strctModulePosition and named after its FSP parameter.
' Button handlers start the writes. SendControllerConfigTabParameters writes the controller tab in
' one fixed sequence and may stop at a dialog to fill in a missing charging time or PWM limits.
' Init routines fill the mux item lists, the water-measurement controls and the data logger entry
' list, so the order of items there fixes each entry's index.
Imports ShowMsg
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports ACU_Controls
Namespace Power_Config_Advanced
Partial Class frm_ICM_PrimCtrl_7_0
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    ''' <summary>
    ''' Button entry point only; all the work, including any confirmation dialogs, happens in
    ''' SendControllerConfigTabParameters.
    ''' </summary>
    Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteControllerConfigurationIntoModuleRAM.Click
        SendControllerConfigTabParameters()
    End Sub
    ''' <summary>
    ''' Queues the controller tab in this order: controller 3, the FSP066 enable delay, the
    ''' controller 3 comparators, then controller 1, adder 1, controller 2, adder 2, Ud correction,
    ''' optic output and the PWM records. Friend scope lets other code in the assembly start the
    ''' same write without a click. Within most multi-field payloads the higher-numbered source
    ''' comes first; the summand, USI and water-flow records all list index 2 before index 1.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()
        ' Scratch values reused by several sections; each bit-field section assigns lTemp afresh,
        ' or sets it to 0, before adding to it.
        Dim lTemp As Long = 0
        Dim sTemp As String = String.Empty
        ' A charging time of zero or below leads to the prompt. Any positive value skips it.
        If mod_Convert.mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) > 0 Then
            'Do Nothing
        Else
            ' On Yes the text box receives 5, which VB converts to the text "5". On No nothing
            ' changes and processing goes on, so the FSP060 record below is still built from the
            ' value as entered.
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, "No charging time is defined", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' This assignment happens before FSP060 is assembled, so the 5 is part of the
                ' payload queued in this same call.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If
        '-----------------------------------------------------------------------------------------------------
        'Config FSP060_Controller_3_Inputs_and_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP060_ValCounter", mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & mod_Convert.mod_Convert_LongToHexString(Convert.ToInt32(1), 2) & mod_Convert.mod_Convert_LongToHexString(mod_Convert.mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))
        '-----------------------------------------------------------------------------------------------------
        'Config FSP061_Controller_3_InputSourceSelectionMultiplexer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP061_Controller_3_InputSourceSelectionMultiplexer", muxc_ADCSelectActualValueC3.f_sMuxSelectedIndexAsHexValue() & "0" & muxc_ActualValueC3.f_sMuxSelectedIndexAsHexValue() & muxc_SetValueC3.f_sMuxSelectedIndexAsHexValue())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP062_Controller_3_DifferenceCalculatorMultiplier
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP062_Controller_3_DifferenceCalculatorMultiplier", dmc_DifferenceMultiplierControl3.f_sMultiplierAsHexValue())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP063_Controller_3_PI_Settings
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP063_Controller_3_PI_Settings", picc_PIController3.f_sPI_ControllerSettings())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP065_Controller_3_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP065_Controller_3_Limits", picc_PIController3.f_sPI_ControllerUoLimits())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP066_CtrlEnable_Delay
        WriteFSP066_CtrlEnable_Delay()
        '-----------------------------------------------------------------------------------------------------
        'Config FSP067_Controller_3_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP067_Controller_3_ComparatorLimits", picc_PIController3.f_sI_DisableComparatorThresholds() + picc_PIController3.f_sP2_EnableComparatorThresholds())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP070_Controller_1_InputSourceSelectionMultiplexer
        lTemp = mod_Functions.mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
        ' Position 0 comes from the set-value mux's inverted flag and position 1 from the
        ' actual-value mux's flag. Adding the two values works as a bit OR only because the
        ' positions differ.
        lTemp += mod_Functions.mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)
        ' Field order is ADC source, flag digit, actual-value source, then set-value source.
        ' FSP061 above has a fixed "0" in the place where controllers 1 and 2 carry this flag
        ' digit.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP070_Controller_1_InputSourceSelectionMultiplexer", muxc_ADCSelectActualValueC1.f_sMuxSelectedIndexAsHexValue() & mod_Convert.mod_Convert_LongToHexString(lTemp, 1) & muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue() & muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue())

        '-----------------------------------------------------------------------------------------------------
        'Config FSP071_Controller1_DifferenceCalculatorMultiplier
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP071_Controller1_DifferenceCalculatorMultiplier", dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP072_Controller1_PI_Settings
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP072_Controller1_PI_Settings", picc_PIController1.f_sPI_ControllerSettings())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP073_Controller1_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP073_Controller1_Limits", picc_PIController1.f_sPI_ControllerUoLimits())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP074_Controller1_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP074_Controller1_ComparatorLimits", picc_PIController1.f_sI_DisableComparatorThresholds() + picc_PIController1.f_sP2_EnableComparatorThresholds)
        '-----------------------------------------------------------------------------------------------------
        'Config FSP077_Adder_1_SourceSelectMux
        lTemp = mod_Functions.mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Same two-flag scheme as for controller 1, taken here from the two summand muxes'
        ' inverted flags.
        lTemp += mod_Functions.mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        ' Unlike FSP070 and FSP080, the flag value is written with width 2 and comes first,
        ' followed by summand 2 and then summand 1.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP077_Adder_1_SourceSelectMux", mod_Convert.mod_Convert_LongToHexString(lTemp, 2) & muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue() & muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP078_Adder_1_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP078_Adder_1_Limits", mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP080_Controller_2_InputSourceSelectionMultiplexer
        lTemp = mod_Functions.mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
        ' Controller 2 follows exactly the controller 1 layout: position 0 for the set value,
        ' position 1 for the actual value.
        lTemp += mod_Functions.mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)
        ' Same field order as FSP070, so a change to one layout normally needs the same change
        ' here.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP080_Controller_2_InputSourceSelectionMultiplexer", muxc_ADCSelectActualValueC2.f_sMuxSelectedIndexAsHexValue() & mod_Convert.mod_Convert_LongToHexString(lTemp, 1) & muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue() & muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP081_Controller2_DifferenceCalculatorMultiplier
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP081_Controller2_DifferenceCalculatorMultiplier", dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP082_Controller2_PI_Settings
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP082_Controller2_PI_Settings", picc_PIController2.f_sPI_ControllerSettings())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP083_Controller2_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP083_Controller2_Limits", picc_PIController2.f_sPI_ControllerUoLimits())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP084_Controller2_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP084_Controller2_ComparatorLimits", picc_PIController2.f_sI_DisableComparatorThresholds() + picc_PIController2.f_sP2_EnableComparatorThresholds)
        '-----------------------------------------------------------------------------------------------------
        'Config FSP085_Adder_2_SourceSelectMux
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP085_Adder_2_SourceSelectMux", muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue() & muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP087_Adder_2_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP087_Adder_2_Limits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP090_Ud_Correction_Inputs_SourceSelectionMUX
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP090_Ud_Correction_Inputs_SourceSelectionMUX", muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue() & muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue())
        '---------------------------------------------------------------------------------------------------------------------------------------
        'Config FSP092_Ud_Correction_Controlbits_and_SetValue
        'This parameter and the membervariables (see below) are shared for all 4 UdCorrectionSetpoints (from Values stored within the MCU)
        'The live view is enabled if the MCU sends FSE090 live view Parameters and updates the values within the saStbyVariables (UdCorrection parameters are shared for all UdCorrection SetValues for every allocated ExtSPI Hub)
        sTemp = udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues()
        ' Only position 0 of the control word is used, set from the active flag. It is prepended
        ' to the value string read just above. The record is sent under the name with the "_0_"
        ' suffix, not the one in the section heading.
        lTemp = mod_Functions.mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)
        ' Width 2 is given for the control word, followed directly by the correction values from
        ' udcc_UdCorrectionControl0.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP092_Ud_Correction_0_ControlBitsAndSetValue", mod_Convert.mod_Convert_LongToHexString(lTemp, 2) & sTemp)
        '-----------------------------------------------------------------------------------------------------
        'Config FSP093_UdCorrection_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP093_UdCorrection_Limits", udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP107_LastOpticOutputDrivingCircuit
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP107_LastOpticOutputDrivingCircuit", muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue & muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue)
        '-----------------------------------------------------------------------------------------------------
        'Config FSP109_PWM_PhaseShift_Reconf
        'Calculation of possible PLL Values to find the best setting
        pwmc_PWM1.ps_CalcPLLValues()
        ' FSP109 is queued twice in a row with the same reconfig string: first with a trailing
        ' "00" control byte, then below with the computed control byte. The PLL calculation runs
        ' first so the reconfig string is read after the calculation.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig() & "00")
        ' The control byte is rebuilt from zero here, so nothing left in lTemp from the Ud
        ' correction section leaks in.
        lTemp = 0
        ' High-precision mode is the only optional bit in this byte.
        If pwmc_PWM1.pbHighPresicionModeActive = True Then
            ' 2 ^ 0 is a Double in VB, so Convert.ToInt32 turns it into 1 before it is added.
            lTemp += Convert.ToInt32(2 ^ 0)
        End If
        ' Position 4 (value 16) is always set. Example: with high precision the byte is 1 + 16 =
        ' 17, hex 11. Without it the byte is 16, hex 10.
        lTemp += Convert.ToInt32(2 ^ 4)
        ' Second FSP109 record; the computed byte takes the slot that held "00" in the first one.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_PWM_PhaseShift_Reconf", pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig() & mod_Convert.mod_Convert_LongToHexString(lTemp, 2))
        '-----------------------------------------------------------------------------------------------------
        'Config FSP110_PWM_Config
        pwmc_PWM1.ps_CalcPLLValues()
        ' The FSP110 string is built by prepending. It starts with PWM config bits 23..0, then the
        ' set-value mux index goes in front, then the one-digit inverted flag goes in front of
        ' that. The final order is flag, mux, config.
        sTemp = pwmc_PWM1.f_sPWM_Config_23to0()
        ' Putting the mux index before the config bits keeps the higher bits at the left of the
        ' hex string.
        sTemp = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue & sTemp
        ' Width 1 gives the flag a single leading field, built the same way as the controller flag
        ' digits.
        sTemp = mod_Convert.mod_Convert_LongToHexString(mod_Functions.mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & sTemp
        ' The PLL calculation was repeated just before this record, so FSP110 reflects the current
        ' PWM control state even if it changed since FSP109.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_PWM_Config", sTemp)
        '-----------------------------------------------------------------------------------------------------
        'Config FSP111_PWMLimits
        If pwmc_PWM1.pdUoMaxValue = 0 And pwmc_PWM1.pdUoMinValue = 0 Then
            ' The prompt appears only when both limits are exactly zero. One non-zero limit is
            ' enough to skip it and send the values as they are.
            If ShowMessage.ShowMessage.ShowMsg("No PWM Limits set.", "Do you want to use the default value +/-10V?", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button1, "No PWM Limits set.", "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Yes Then
                ' Yes writes +10 and -10 into the PWM control, so they become its stored values,
                ' not just the values sent this time.
                pwmc_PWM1.pdUoMaxValue = 10
                pwmc_PWM1.pdUoMinValue = -10
            Else
                ' This is an information message only and does not stop the method. FSP111 below
                ' is still queued with both limits at zero.
                ShowMessage.ShowMessage.ShowMsg("Please set your own PWM limits and send the parameters again", ShowMessage.ShowMsgImage.Information)
            End If
        End If
        ' Queued whatever the dialog outcome, using the PWM control's limits as they stand at this
        ' point.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_PWMLimits", pwmc_PWM1.f_sPWMLimits())
        '-----------------------------------------------------------------------------------------------------
        'Config FSP112_PWMInhibitValue
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP112_PWMInhibitValue", pwmc_PWM1.f_sPWMInhibitValue())
    End Sub
    ''' <summary>
    ''' Queues FSP113 with the USI2 source ahead of the USI1 source. Within this form it is reached
    ''' from the high-speed button handler.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        '-----------------------------------------------------------------------------------------------------
        'Write FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", muxc_USIHighSpeedReturnChannel_USI2.f_sMuxSelectedIndexAsHexValue & muxc_USIHighSpeedReturnChannel_USI1.f_sMuxSelectedIndexAsHexValue)
    End Sub

    ''' <summary>
    ''' Builds FSP124 and FSP125 from the four on-board ADC text boxes, in channel order CH4, CH3,
    ''' CH2, CH1 for both records.
    ''' </summary>
    Private Sub WriteICMOnBoardADC_Cfg()
        ' One scratch string is used in turn for the offset payload and then for the gain payload.
        Dim sTemp As String = String.Empty
        '---------------------------------------------------------------------------------------------------------------------------------------
        'Config OnBoardADC_ADCUserOffset_FSP124
        sTemp = Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH4.Text) / (11 / (2 ^ 15)))).ToString("X4") & Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH3.Text) / (11 / (2 ^ 15)))).ToString("X4") & Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH2.Text) / (11 / (2 ^ 15)))).ToString("X4") & Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH1.Text) / (11 / (2 ^ 15)))).ToString("X4")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", sTemp)
        '---------------------------------------------------------------------------------------------------------------------------------------
        'Config OnBoardADC_ADCUserGain_FSP125
        sTemp = mod_Functions.mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert.mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH4.Text) * &H4000).ToString("X"), 8).Substring(4, 4) & mod_Functions.mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert.mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH3.Text) * &H4000).ToString("X"), 8).Substring(4, 4) & mod_Functions.mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert.mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH2.Text) * &H4000).ToString("X"), 8).Substring(4, 4) & mod_Functions.mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert.mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH1.Text) * &H4000).ToString("X"), 8).Substring(4, 4)
        ' Each gain is multiplied by 0x4000, padded on the left with zeros, cut to 8 characters,
        ' and Substring(4, 4) keeps the last four digits, the low 16 bits. Example: 1.0 gives
        ' 16384, "00004000", "4000"; 1.5 gives "6000". A gain of 4.0 gives 0x10000, so the kept
        ' digits are "0000". A negative gain yields its two's-complement low word, for example
        ' -1.0 gives "C000".
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", sTemp)
    End Sub
    Private Sub tbo_CtrlEnDelay_Leave(sender As Object, e As EventArgs) Handles tbo_CtrlEnDelay.Leave
        Dim dCtrlDelay As Double = Convert.ToDouble(tbo_CtrlEnDelay.Text)
        ' Math.Round uses banker's rounding by default. Example: 44 gives 40, 25 gives 2.5 and
        ' rounds to 2 (20), and 35 gives 3.5 and rounds to 4 (40).
        Dim dCtrlEnDelayRounded As Double = Math.Round(dCtrlDelay / 10, 0) * 10
        ' Mod works on Doubles here, and any non-zero remainder converts to True. Example: 25 Mod
        ' 10 = 5, so the notice is shown. 30 gives 0 and shows nothing.
        If Convert.ToBoolean(dCtrlDelay Mod 10) Then
            ShowMessage.ShowMessage.ShowMsg("Only multiples of 10us are allowed as a selection.", ShowMessage.ShowMsgImage.Information, "Value is rounded ", "Microsoft Sans Serif", 8)
        End If
        ' The rounded value is written back even when no message was shown, so "30.0" is stored as
        ' "30".
        tbo_CtrlEnDelay.Text = dCtrlEnDelayRounded.ToString
        ' Before the form has finished loading, only the rounding applies. The bounds check,
        ' called with 150 and 0, runs only after the form is fully loaded.
        If bFormCompletelyLoaded = True Then
            tbo_CtrlEnDelay.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_CtrlEnDelay.Text, 150, 0, "The CtrlEnDelay must not", "us", "0", "tbo_CtrlEnDelay", False)
        End If
    End Sub
    ''' <summary>
    ''' Builds FSP066 from the delay text: an enable flag first, then the delay as a count of 10 µs
    ''' steps.
    ''' </summary>
    Private Sub WriteFSP066_CtrlEnable_Delay()
        Dim lControlEnable As Long = 0
        Dim lControlDelay As Long = 0
        ' Example: 150 µs gives 15 steps. Because the Leave handler already snapped the text to a
        ' multiple of 10, the quotient is normally a whole number.
        Dim dControlDelay As Double = Convert.ToDouble(tbo_CtrlEnDelay.Text) / 10
        ' A positive delay passes False for position 0, and zero or a negative value passes True.
        ' The flag therefore tracks whether a delay exists.
        If dControlDelay > 0 Then
            lControlEnable = mod_Functions.mod_Functions_GenerateBitValue(0, False)
        Else
            lControlEnable = mod_Functions.mod_Functions_GenerateBitValue(0, True)
        End If
        ' Convert.ToInt64 rounds any fraction that remains, for example if the text was never
        ' normalised by the Leave handler.
        lControlDelay = Convert.ToInt64(dControlDelay)
        ' Both fields use width 1, with the flag ahead of the step count.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_CtrlEnable_Delay", mod_Convert.mod_Convert_LongToHexString(lControlEnable, 1) & mod_Convert.mod_Convert_LongToHexString(lControlDelay, 1))
    End Sub

    ''' <summary>
    ''' Fills the two high-speed return-channel mux controls. Each list is cleared first, so
    ''' repeated calls do not duplicate entries. "Disabled" sits at index 0 in both lists. USI1
    ''' offers 12 entries and USI2 offers 10, and inserting or reordering entries shifts the index
    ''' of every later item.
    ''' </summary>
    Private Sub USIHighSpeedReturnChannel_Init()
        '---------------------------------------------------------------------------------------------------
        With muxc_USIHighSpeedReturnChannel_USI1
            ' Clearing first makes the list contents the same after every call.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_2_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_4_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Direct")
            .pcboMuxItems.Add("OnBrd_Comparator_ADC_5_Filtered")
            .pcboMuxItems.Add("HighSpeedPort_Received_USI_Slave_1[31..12]")
            ' Both muxes show the expand button, start collapsed and hide the inverted-output
            ' checkbox, unlike the controller muxes whose inverted flags are sent in FSP070 and
            ' FSP080.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI HighSpeed Return Channel USI1"
        End With
        '---------------------------------------------------------------------------------------------------
        With muxc_USIHighSpeedReturnChannel_USI2
            ' Same clear-then-fill pattern as USI1, with the external SPI hub 3 and 4 channels
            ' instead of the on-board comparators.
            .pcboMuxItems.Clear()
            .pcboMuxItems.Add("Disabled")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_3_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH1_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH2_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH3_ScaledAndAvrgrd")
            .pcboMuxItems.Add("ExtSPI_4_ADC_CH4_ScaledAndAvrgrd")
            .pcboMuxItems.Add("HSPort_USI_Slave_2[31..12]")
            ' Display settings match USI1, so the two muxes look and behave alike.
            .pbExpandControlButtonVisible = True
            .pbchk_ExpandControl = False
            .pbInvertedOutputCheckBoxVisible = False
            .psControlName = "USI HighSpeed Return Channel USI2"
        End With
        '---------------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Queues FSP113 on its own, without touching the controller tab parameters.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub


    ''' <summary>
    ''' Passes this form's Name so the shared event routine knows which form asked for the dummy
    ''' module USI connection.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(sender As Object, e As EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        mod_Events.mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub
    ''' <summary>
    ''' Enables live view, expand ability and the collapsed state for the water-measurement
    ''' controls. The loop builds the names "WaterMeasurementControl01" and
    ''' "WaterMeasurementControl02" with i.ToString("00"). Both controls must be direct children of
    ''' tabpg_WaterFlowConfiguration under exactly those names, or the DirectCast result is Nothing
    ''' and the property access fails.
    ''' </summary>
    Private Sub WaterFlowConfiguration_Init()
        ' The range 1 to 2 must match the number of water-measurement controls on the tab page.
        For i As Integer = 1 To 2
            DirectCast(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbLiveViewEnabled = True
            DirectCast(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbExpandControlPossible = True
            DirectCast(tabpg_WaterFlowConfiguration.Controls.Item("WaterMeasurementControl" & i.ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pbchk_ExpandControl = False
        Next
    End Sub
    ''' <summary>
    ''' Mirrors the checkbox state in its own colour and caption, then pushes the same state to both
    ''' water-measurement controls.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged
        ' The handler casts sender, so it must only be wired to CheckBox controls.
        Dim clickedCheckBox As CheckBox = DirectCast(sender, CheckBox)
        If clickedCheckBox.Checked Then
            clickedCheckBox.BackColor = mod_Constants.ProjectWideConstants.cColorLightGreen
            clickedCheckBox.Text = "Live View Enabled"
        Else
            clickedCheckBox.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral
            clickedCheckBox.Text = "Live View Disabled"
        End If
        ' Set directly on both controls rather than through the name lookup used in
        ' WaterFlowConfiguration_Init.
        WaterMeasurementControl01.pbLiveViewEnabled = clickedCheckBox.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = clickedCheckBox.Checked
    End Sub

    ''' <summary>
    ''' Collects water-flow data from the SPI extension module on each hub tab and queues FSP101 and
    ''' FSP055. Hubs without a module keep the default of "00000000" for thresholds and 0 for the
    ''' measurement word.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click
        ' Index 0 holds hub 1 and index 1 holds hub 2, following i - 1 in the loop below.
        Dim sWaterFlowsThresholdsFSP101(0 To 1) As String
        sWaterFlowsThresholdsFSP101(0) = "00000000"
        sWaterFlowsThresholdsFSP101(1) = "00000000"
        ' Declared with upper bound 1, so it has two elements, both starting at 0.
        Dim lWaterFlowMeassurementFSP055(1) As Long

        For i As Integer = 1 To 2
            ' Tabs are found by key, "tabpg_SPIHubCH1" and "tabpg_SPIHubCH2". IndexOfKey returns
            ' -1 for a missing key, and TabPages.Item(-1) then throws, so both tab pages must
            ' exist.
            Dim currentTabIndexCH As Integer = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)
            ' If a tab holds more than one extension module, each one overwrites the slot and the
            ' last one in control order wins.
            For Each usc_ExtSPI_IOMap As uc_SPI_IO_Extension_Module_00_00 In tabctl_FunctionalityCollection.TabPages.Item(currentTabIndexCH).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf usc_ExtSPI_IOMap Is uc_SPI_IO_Extension_Module_00_00 Then
                    sWaterFlowsThresholdsFSP101(i - 1) = usc_ExtSPI_IOMap.fsGenerateFSP101Content
                    lWaterFlowMeassurementFSP055(i - 1) = usc_ExtSPI_IOMap.flGenerateFSP055Content
                End If
            Next
        Next
        '---------------------------------------------------------------------------------------------------------------------------------------
        'Write FSP101_WaterFlowThresholds
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlowThresholds", sWaterFlowsThresholdsFSP101(1) & sWaterFlowsThresholdsFSP101(0) & WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us & WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us)
        '---------------------------------------------------------------------------------------------------------------------------------------
        'Write FSP055_WaterFlowMeassurement
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP055_WaterFlowMeassurement", mod_Convert.mod_Convert_LongToHexString(lWaterFlowMeassurementFSP055(1), 2) & mod_Convert.mod_Convert_LongToHexString(lWaterFlowMeassurementFSP055(0), 2) & mod_Convert.mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType), 1) & mod_Convert.mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType), 1) & mod_Convert.mod_Convert_LongToHexString(Convert.ToInt64(6), 2) & mod_Convert.mod_Convert_LongToHexString(Convert.ToInt64(100), 2) & mod_Convert.mod_Convert_LongToHexString(Convert.ToInt64(101), 2))
    End Sub

    ''' <summary>
    ''' Builds the selectable data logger sources in a fixed order and hands the list to
    ''' UserControl_DataLogger. The list holds 56 entries: "Disabled" at index 0, ten environment
    ''' and supply readings, comparator channels 1 to 4 with four entries each, and channel 5 with
    ''' three. After those come six entries for each of the three controllers, six adder entries and
    ''' two water-flow entries. An item's position is its index, so inserting an entry shifts every
    ''' later one.
    ''' </summary>
    Private Sub DataLogger_Init()
        'Possible Values for the different Datalogger Items
        Dim lstDataLoggerEntrys As New List(Of String)
        ' The list was just created, so it is already empty here.
        lstDataLoggerEntrys.Clear()
        lstDataLoggerEntrys.Add("Disabled")
        lstDataLoggerEntrys.Add("Temperature environment")
        lstDataLoggerEntrys.Add("Temperature regulator")
        lstDataLoggerEntrys.Add("Temperature FPGA")
        lstDataLoggerEntrys.Add("+1,2V supply")
        lstDataLoggerEntrys.Add("+2,5V supply")
        lstDataLoggerEntrys.Add("+3,3V supply")
        lstDataLoggerEntrys.Add("+5,0V supply")
        lstDataLoggerEntrys.Add("+12,0V supply")
        lstDataLoggerEntrys.Add("-12,0V supply")
        lstDataLoggerEntrys.Add("+2,75 supply (Vref)")

        ' Each comparator block lists raw, filtered, positive threshold and negative threshold in
        ' the same order.
        lstDataLoggerEntrys.Add("Comp. CH1 raw value")
        lstDataLoggerEntrys.Add("Comp. CH1 filtered value")
        lstDataLoggerEntrys.Add("Comp. CH1 tresh. value pos.")
        lstDataLoggerEntrys.Add("Comp. CH1 tresh. value neg.")

        lstDataLoggerEntrys.Add("Comp. CH2 raw value")
        lstDataLoggerEntrys.Add("Comp. CH2 filtered value")
        lstDataLoggerEntrys.Add("Comp. CH2 tresh. value pos.")
        lstDataLoggerEntrys.Add("Comp. CH2 tresh. value neg.")

        lstDataLoggerEntrys.Add("Comp. CH3 raw value")
        lstDataLoggerEntrys.Add("Comp. CH3 filtered value")
        lstDataLoggerEntrys.Add("Comp. CH3 tresh. value pos.")
        lstDataLoggerEntrys.Add("Comp. CH3 tresh. value neg.")

        lstDataLoggerEntrys.Add("Comp. CH4 raw value")
        lstDataLoggerEntrys.Add("Comp. CH4 filtered value")
        lstDataLoggerEntrys.Add("Comp. CH4 tresh. value pos.")
        lstDataLoggerEntrys.Add("Comp. CH4 tresh. value neg.")

        ' Channel 5 has only three entries, with no negative threshold, so the controller entries
        ' begin right after its positive threshold.
        lstDataLoggerEntrys.Add("Comp. CH5 raw value")
        lstDataLoggerEntrys.Add("Comp. CH5 filtered value")
        lstDataLoggerEntrys.Add("Comp. CH5 tresh. value pos.")


        lstDataLoggerEntrys.Add("Controller1 SetValue")
        lstDataLoggerEntrys.Add("Controller1 ActualValue")
        lstDataLoggerEntrys.Add("Controller1 SetValueDeviation")
        lstDataLoggerEntrys.Add("Controller1 P_Output")
        lstDataLoggerEntrys.Add("Controller1 I_Output")
        lstDataLoggerEntrys.Add("Controller1 PI_Output")

        lstDataLoggerEntrys.Add("Controller2 SetValue")
        lstDataLoggerEntrys.Add("Controller2 ActualValue")
        lstDataLoggerEntrys.Add("Controller2 SetValueDeviation")
        lstDataLoggerEntrys.Add("Controller2 P_Output")
        lstDataLoggerEntrys.Add("Controller2 I_Output")
        lstDataLoggerEntrys.Add("Controller2 PI_Output")

        lstDataLoggerEntrys.Add("Controller3 SetValue")
        lstDataLoggerEntrys.Add("Controller3 ActualValue")
        lstDataLoggerEntrys.Add("Controller3 SetValueDeviation")
        lstDataLoggerEntrys.Add("Controller3 P_Output")
        lstDataLoggerEntrys.Add("Controller3 I_Output")
        lstDataLoggerEntrys.Add("Controller3 PI_Output")

        ' The adder entries list both summands before the sum for adder 1, then the same for adder
        ' 2.
        lstDataLoggerEntrys.Add("Adder1Summand1")
        lstDataLoggerEntrys.Add("Adder1Summand2")
        lstDataLoggerEntrys.Add("Adder1SumOut")
        lstDataLoggerEntrys.Add("Adder2Summand1")
        lstDataLoggerEntrys.Add("Adder2Summand2")
        lstDataLoggerEntrys.Add("Adder2SumOut")

        lstDataLoggerEntrys.Add("Waterflow 1")
        lstDataLoggerEntrys.Add("Waterflow 2")


        ' The finished list object itself is assigned to the property.
        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys
    End Sub
End Class
End Namespace
