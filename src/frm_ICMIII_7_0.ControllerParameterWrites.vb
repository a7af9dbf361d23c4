' Builds the controller-tab parameter set for one module and queues it as "WR" commands in the USB
' send buffer, addressed by the USI number and module number in strctModulePosition. Each write
' concatenates hex fields read from the form's user controls (multiplexers, PI controllers, adder,
' Ud correction, water valve, PWM) in a fixed order per FSP parameter. Where a required value is
' missing, a dialog offers a default and writes it back into the form before sending. The data
' logger part defines the channel texts and, while logging is on and a device is open, queues "RD"
' requests chosen by keywords in each active channel's name.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters


    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Queues every controller-tab FSP write in a fixed sequence, from FSP060 through FSP112. It
    ''' returns nothing and does not wait for the device. The two PWM-limit and charging-time
    ''' dialogs can change form values before they are sent.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()
        ' === Parameters for the capacitor bank chargning control ===
        Dim lCommand As Long = 0
        ' Reused further down to assemble the FSP110 string back to front.
        Dim sCommand As String = String.Empty

        ' An empty or non-numeric field counts the same as zero here, as long as the converter
        ' returns zero or less for it.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' Answering No leaves the field as it is, and FSP060 below is still queued with that
            ' value.
            If ShowMessage.ShowMessage.ShowMsg(
            "No charging time is defined for the capacitor bank. The power supply can not be switched on.",
            "Should a standard charging time of 5 seconds be entered?",
            ShowMessage.ShowMsgImage.Question,
            ShowMessage.ShowMsgButtons.YesNo,
            ShowMessage.ShowMsgDefaultButton.Button1, "No charging time is defined", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                ' The integer is stored as the text "5", so the FSP060 write below picks up 5
                ' through the same string-to-integer conversion.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        ' FSP060 payload is four fields, each built with width argument 2: reclosing blocking
        ' time, blocking time before the controller enables, a constant 1, then charging time.
        ' With inputs 3, 2 and 5 the fields are those values in that order, with the fixed 1 in
        ' third place.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP060_ValCounter", mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) _
                                          & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) _
                                          & mod_Convert_LongToHexString(1, 2) _
                                          & mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))

        ' ================= Parameters for the PI controller channel 1 ================
        ' Create multiplexer selector word
        lCommand = mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
        ' Bit 0 carries the set-value multiplexer's inversion flag and bit 1 carries the
        ' actual-value flag. The two results are added into one selector value.
        lCommand += mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)
        ' The inversion word comes first, then the actual-value index, then the set-value index.
        ' This is the reverse of the bit order above, so keep both orders when changing the
        ' layout.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP070_Controller_1_InputSourceSelectionMultiplexer",
                    mod_Convert_LongToHexString(lCommand, 2) _
              & muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue() _
              & muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue())
        ' The multiplier control supplies its own hex string, which goes out unchanged as the
        ' whole FSP071 payload.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP071_Controller1_DifferenceCalculatorMultiplier",
                    dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
        ' Setting of the PI controller 1 module
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP072_Controller1_PI_Settings",
                    picc_PIController1.f_sPI_ControllerSettings())
        ' Output limits for controller 1 come from the PI control as a ready-made hex string.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP073_Controller1_Limits",
                    picc_PIController1.f_sPI_ControllerUoLimits())
        ' The payload is the I-disable comparator thresholds followed directly by the P2-enable
        ' thresholds, with no separator.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                    strctModulePosition.iUSINr,
                    strctModulePosition.iModuleNr,
                    "FSP074_Controller1_ComparatorLimits",
                    picc_PIController1.f_sI_DisableComparatorThresholds() & picc_PIController1.f_sP2_EnableComparatorThresholds)

        ' lCommand is overwritten here, not added to, so no bits from the input multiplexer word
        ' carry over.
        lCommand = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Summand 1 sets bit 0 and summand 2 sets bit 1.
        lCommand += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        ' After the inversion word, summand 2's index comes before summand 1's, matching the
        ' reversed order used for the controller inputs.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                   strctModulePosition.iUSINr,
                                   strctModulePosition.iModuleNr,
                                   "FSP077_Controller1_AdderSourceSelectionMultiplexer",
                                   mod_Convert_LongToHexString(lCommand, 2) _
                             & muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue() _
                             & muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue())
        ' The adder's minimum and maximum are taken from the min/max control's 24-bit formatter.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                   strctModulePosition.iUSINr,
                                   strctModulePosition.iModuleNr,
                                   "FSP078_Controller1_AdderLimits",
                                   mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits())



        ' ================= Parameters for the PI controller channel 2 ================
        ' Create multiplexer selector word
        lCommand = mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
        ' Channel 2 uses the same bit assignment as channel 1, with the set value at bit 0 and the
        ' actual value at bit 1.
        lCommand += mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)
        ' Field order matches FSP070: inversion word, actual-value index, set-value index.
        mod_Events_WriteIntoUSBSendBuffer("WR",
          strctModulePosition.iUSINr,
          strctModulePosition.iModuleNr,
          "FSP080_Controller_2_InputSourceSelectionMultiplexer",
          mod_Convert_LongToHexString(lCommand, 2) _
          & muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue() _
          & muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue())
        ' Mirrors FSP071, using the channel 2 multiplier control.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                        strctModulePosition.iUSINr,
                        strctModulePosition.iModuleNr,
                        "FSP081_Controller2_DifferenceCalculatorMultiplier",
                        dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue)
        ' Setting of the PI controller 2 module
        mod_Events_WriteIntoUSBSendBuffer("WR",
                        strctModulePosition.iUSINr,
                        strctModulePosition.iModuleNr,
                        "FSP082_Controller2_PI_Settings",
                        picc_PIController2.f_sPI_ControllerSettings())
        ' Mirrors FSP073 for the second PI controller.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                        strctModulePosition.iUSINr,
                        strctModulePosition.iModuleNr,
                        "FSP083_Controller2_Limits",
                        picc_PIController2.f_sPI_ControllerUoLimits())
        ' Same concatenation as FSP074, applied to the controller 2 thresholds.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                        strctModulePosition.iUSINr,
                        strctModulePosition.iModuleNr,
                        "FSP084_Controller2_ComparatorLimits",
                        picc_PIController2.f_sI_DisableComparatorThresholds() & picc_PIController2.f_sP2_EnableComparatorThresholds)

        ' ---------- Difference multiplexer for Ud Correction -------
        lCommand = mod_Functions_GenerateBitValue(0, muxc_UdCorrection_0_CtrlValue.pbInvertedOutput)
        ' The control-value multiplexer sets bit 0 and the actual-value multiplexer sets bit 1.
        lCommand += mod_Functions_GenerateBitValue(1, muxc_UdCorrection_0_ActualValue.pbInvertedOutput)
        ' Unlike the controller selectors, the control-value index comes before the actual-value
        ' index here.
        mod_Events_WriteIntoUSBSendBuffer("WR",
          strctModulePosition.iUSINr,
          strctModulePosition.iModuleNr,
          "FSP090_UdCorrection_InputSourceSelectionMultiplexer",
          mod_Convert_LongToHexString(lCommand, 2) _
          & muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue() _
          & muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue())

        ' ---------- UdCorrection Control module
        lCommand = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)
        ' Only bit 0 is set, from the Ud correction active flag. It is followed by the correction
        ' values string from the same control.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP092_UdCorrection_Control", mod_Convert_LongToHexString(lCommand, 2) _
                                 & udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues)

        ' Limits for the Ud correction come from that control's own 24-bit min/max formatter.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP093_UdCorrection_Limits",
                                           udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits())
        ' === Parameters for water valve control
        lCommand = mod_Functions_GenerateBitValue(0, muxc_WaterValve.pbInvertedOutput)
        ' Splices the selector into the valve string: its first 2 characters, the inversion flag
        ' with width 1, the multiplexer index, then 24 characters from offset 2. The valve string
        ' therefore needs at least 26 characters, or Substring throws ArgumentOutOfRangeException.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                   strctModulePosition.iUSINr,
                                   strctModulePosition.iModuleNr,
                                   "FSP102_WaterValve_Config",
                                   wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(0, 2) _
                             & mod_Convert_LongToHexString(lCommand, 1) _
                             & muxc_WaterValve.f_sMuxSelectedIndexAsHexValue() _
                             & wvc_WaterValveControl.f_sFSPxxx_WaterValveControlValues.Substring(2, 24))

        'PWM Module FSP109
        pwmc_PWM1.ps_CalcPLLValues()
        ' ps_CalcPLLValues runs first so the phase-shift string reflects current settings. This
        ' first FSP109 write ends in a fixed "00".
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP109_PWM_PhaseShift_Reconf",
                                           pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig() & "00")
        ' Reset is needed because lCommand still holds the water valve bit from above.
        lCommand = 0
        ' High-precision mode adds 1.
        If pwmc_PWM1.pbHighPresicionModeActive Then lCommand += 1
        ' The constant 16 is always added. High precision on gives 17 and off gives 16, both sent
        ' with width argument 2.
        lCommand += 16 'b00010000 (Bit8=Bit4 = 1, according to the new manual)
        ' The second FSP109 write repeats the same phase-shift string but ends with the mode
        ' value, so this one is queued after the "00" variant.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP109_PWM_PhaseShift_Reconf",
                                           pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig() & mod_Convert_LongToHexString(lCommand, 2))

        'PWM Module FSP110 and FSP111
        pwmc_PWM1.ps_CalcPLLValues()
        ' CarryOutValue
        sCommand = pwmc_PWM1.f_sPWM_Config_23to0()
        ' Built by prepending, so the final string reads: inversion flag, multiplexer index, then
        ' the 24-bit config.
        sCommand = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue() & sCommand
        ' The inversion flag is written with width 1, the same as the water valve selector.
        sCommand = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & sCommand
        ' ps_CalcPLLValues was called just before, so the config string uses freshly computed PLL
        ' values.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP110_PWM_Config",
                                           sCommand)

        'PWM Limits
        If pwmc_PWM1.pdUoMaxValue = 0 And pwmc_PWM1.pdUoMinValue = 0 Then
            ' Triggered only when both limits are exactly zero. One nonzero limit skips the
            ' prompt.
            If ShowMessage.ShowMessage.ShowMsg(
            "No PWM Limits set.",
            "Do you want to use the default value +/-10V?",
            ShowMessage.ShowMsgImage.Question,
            ShowMessage.ShowMsgButtons.YesNo,
            ShowMessage.ShowMsgDefaultButton.Button1, "No PWM Limits set.", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                ' Writes the +/-10 defaults into the PWM control so that f_sPWMLimits formats them
                ' in the FSP111 write below.
                pwmc_PWM1.pdUoMaxValue = 10
                pwmc_PWM1.pdUoMinValue = -10
            Else
                ' Only informs the user. The FSP111 write that follows still runs, using the
                ' limits as they are.
                ShowMessage.ShowMessage.ShowMsg(
                    "Please set your own PWM limits and send the parameters again",
                    ShowMessage.ShowMsgImage.Information)
            End If
        End If
        ' The payload is whatever limits the PWM control holds at this point, whether defaulted or
        ' set by the user.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP111_PWMLimits",
                                           pwmc_PWM1.f_sPWMLimits())

        'PWM Inhibit value
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP112_PWMInhibitValue",
                                           pwmc_PWM1.f_sPWMInhibitValue())
    End Sub  'Sub SendControllerConfigTabParameters()

    ''' <summary>
    ''' Sends only the FSP113 selector, independent of the full controller parameter set.
    ''' </summary>
    Private Sub btn_SendUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_SendUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

    ''' <summary>
    ''' Builds the high-speed transfer channel selector from the two 14-bit-half multiplexers.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()
        'USI High-Speed Transfer Channel
        Dim lCommand As Long = 0
        ' The upper-half multiplexer's inversion flag takes bit 0.
        lCommand = mod_Functions_GenerateBitValue(0, MuxControlUSIHighSpeedTransferChannelUpper14Bits.pbInvertedOutput)
        ' The lower-half multiplexer's inversion flag takes bit 1.
        lCommand += mod_Functions_GenerateBitValue(1, MuxControlUSIHighSpeedTransferChannelLower14Bits.pbInvertedOutput)
        ' After the inversion word, the lower-half index precedes the upper-half index.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                           strctModulePosition.iUSINr,
                                           strctModulePosition.iModuleNr,
                                           "FSP113_USIHighSpeedTransferChannel_InputSourceSelectionMultiplexer",
                                           mod_Convert_LongToHexString(lCommand, 2) _
                                           & MuxControlUSIHighSpeedTransferChannelLower14Bits.f_sMuxSelectedIndexAsHexValue() _
                                           & MuxControlUSIHighSpeedTransferChannelUpper14Bits.f_sMuxSelectedIndexAsHexValue())
    End Sub

    ''' <summary>
    ''' Keeps the checkbox look and both water measurement controls in step with its checked state.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged
        ' The cast assumes the event comes from a CheckBox. The Handles clause wires only
        ' chk_WaterFlowLiveView.
        Dim chk As CheckBox = CType(sender, CheckBox)

        ' Green with "Enabled" text when checked, coral with "Disabled" text otherwise.
        If chk.Checked Then
            chk.BackColor = ProjectWideConstants.cColorLightGreen
            chk.Text = "Live View Enabled"
        Else
            chk.BackColor = ProjectWideConstants.cColorLightCoral
            chk.Text = "Live View Disabled"
        End If

        ' Both flow measurement controls get the same live-view flag, so they cannot be toggled
        ' separately from here.
        WaterMeasurementControl01.pbLiveViewEnabled = chk.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = chk.Checked

    End Sub
    ''' <summary>
    ''' Queues FSP101 on its own. The two local variables are not used in the write.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfiguration_Click() Handles btn_WriteWaterflowConfiguration.Click
        Dim lCommand As Long = 0
        Dim sCommand As String = ""

        ' Control 02's thresholds come first and control 01's follow.
        mod_Events_WriteIntoUSBSendBuffer("WR",
                                   strctModulePosition.iUSINr,
                                   strctModulePosition.iModuleNr,
                                   "FSP101_WaterFlowThresholds",
                                   WaterMeasurementControl02.f_sFSPxxx_MaxMinFlowTime _
                                   & WaterMeasurementControl01.f_sFSPxxx_MaxMinFlowTime)

    End Sub

    ''' <summary>
    ''' Builds the logger channel text list and hands it to the data logger user control in one
    ''' assignment.
    ''' </summary>
    Private Sub DataLogger_Init()
        ' The whole list is replaced on the control, not appended.
        Dim lstTempDataLoggerEntries As New List(Of String)

        ' Definition of data logger text entries in comboboxes
        '                       --- 50 characters maximum for comboitems --- (Squeeze this length!)
        lstTempDataLoggerEntries.Clear()
        ' Position in this list is the channel index, counting from "Disabled" at 0. The trailing
        ' numbers mark indices 0, 4, 10, 15 and 20, giving 49 entries through "Waterflow 2" at 48.
        lstTempDataLoggerEntries.Add("Disabled") '0
        lstTempDataLoggerEntries.Add("Temperature environment")
        lstTempDataLoggerEntries.Add("Temperature regulator")
        lstTempDataLoggerEntries.Add("Temperature FPGA")
        ' Every supply text contains "supply", the keyword DataLogger_RecordData uses to queue the
        ' FSP050 read.
        lstTempDataLoggerEntries.Add("+1,2V supply") '4
        lstTempDataLoggerEntries.Add("+2,5V supply")
        lstTempDataLoggerEntries.Add("+3,3V supply")
        lstTempDataLoggerEntries.Add("+5,0V supply")
        lstTempDataLoggerEntries.Add("+12,0V supply")
        lstTempDataLoggerEntries.Add("-12,0V supply")
        ' Also contains "supply", so it is grouped with the supply readings.
        lstTempDataLoggerEntries.Add("+2,75 supply (Vref)") '10
        ' "Tempera." does not contain "Temperature", so external sensors fall through to the
        ' FSP066 branch and not the FSP053 one.
        lstTempDataLoggerEntries.Add("Tempera. ext. sensor 1")
        lstTempDataLoggerEntries.Add("Tempera. ext. sensor 2")
        lstTempDataLoggerEntries.Add("Tempera. ext. sensor 3")
        lstTempDataLoggerEntries.Add("Tempera. ext. sensor 4")
        ' The "Comp. CH" prefix sends these entries to the potentiometer and comparator reads. CH5
        ' has no negative threshold entry.
        lstTempDataLoggerEntries.Add("Comp. CH1 meas. value") '15
        lstTempDataLoggerEntries.Add("Comp. CH1 filtered value")
        lstTempDataLoggerEntries.Add("Comp. CH1 tresh. value pos.")
        lstTempDataLoggerEntries.Add("Comp. CH1 tresh. value neg.")
        lstTempDataLoggerEntries.Add("Comp. CH2 meas. value")
        lstTempDataLoggerEntries.Add("Comp. CH2 filtered value") '20
        lstTempDataLoggerEntries.Add("Comp. CH2 tresh. value pos.")
        lstTempDataLoggerEntries.Add("Comp. CH2 tresh. value neg.")
        lstTempDataLoggerEntries.Add("Comp. CH3 meas. value")
        lstTempDataLoggerEntries.Add("Comp. CH3 filtered value")
        lstTempDataLoggerEntries.Add("Comp. CH3 tresh. value pos.")
        lstTempDataLoggerEntries.Add("Comp. CH3 tresh. value neg.")
        lstTempDataLoggerEntries.Add("Comp. CH4 meas. value")
        lstTempDataLoggerEntries.Add("Comp. CH4 filtered value")
        lstTempDataLoggerEntries.Add("Comp. CH4 tresh. value pos.")
        lstTempDataLoggerEntries.Add("Comp. CH4 tresh. value neg.")
        lstTempDataLoggerEntries.Add("Comp. CH5 meas. value")
        lstTempDataLoggerEntries.Add("Comp. CH5 filtered value")
        lstTempDataLoggerEntries.Add("Comp. CH5 tresh. value pos.")
        ' Entries containing "Controller1" map to the FSP079 read.
        lstTempDataLoggerEntries.Add("Controller1 SetValue")
        lstTempDataLoggerEntries.Add("Controller1 ActualValue")
        lstTempDataLoggerEntries.Add("Controller1 SetValueDeviation")
        lstTempDataLoggerEntries.Add("Controller1 P_Output")
        lstTempDataLoggerEntries.Add("Controller1 I_Output")
        lstTempDataLoggerEntries.Add("Controller1 PI_Output")
        ' Entries containing "Controller2" map to the FSP089 read.
        lstTempDataLoggerEntries.Add("Controller2 SetValue")
        lstTempDataLoggerEntries.Add("Controller2 ActualValue")
        lstTempDataLoggerEntries.Add("Controller2 SetValueDeviation")
        lstTempDataLoggerEntries.Add("Controller2 P_Output")
        lstTempDataLoggerEntries.Add("Controller2 I_Output")
        lstTempDataLoggerEntries.Add("Controller2 PI_Output")
        ' The adder output has no controller keyword but is explicitly grouped with Controller1,
        ' so it also triggers FSP079.
        lstTempDataLoggerEntries.Add("AdderSumOut")
        ' Both flow channels contain "Waterflow" and map to FSP100.
        lstTempDataLoggerEntries.Add("Waterflow 1")
        lstTempDataLoggerEntries.Add("Waterflow 2")

        ' Initialisation of the data logger
        UserControl_DataLogger.plstDataLoggerEntrys = lstTempDataLoggerEntries

    End Sub

    ' This sub is responsible to generate the commands in the send buffer for the data logger to get the data.
    Private Sub DataLogger_RecordData(sender As Object, e As EventArgs)
        ' Logger slots 1 through 20 are scanned, and slot 0 is not visited.
        Dim iDataLoggerLoop As Integer = 0

        ' Check whether the logger is turned on or not
        If ProjectWideVariables.bDataLoggerCapturesData = True Then

            ' Check whether the device is connected
            If ProjectWideVariables.bFT_DeviceOpen = True Then

                ' === Bofore the command is generated check if the current format is matching the displayed variable, eg. do not measure a temp in V. ===
                ' --- loop check for each variable ---
                For iDataLoggerLoop = 1 To 20
                    ' A slot is handled only if it is in use and this form's Name contains the
                    ' form name stored for that slot. Slots claimed by other forms are skipped.
                    If FriendGlobal_strctDataLogger(iDataLoggerLoop).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLChannelInUseByThisForm) Then
                        ' Check whether the logger needs to request a temperature or a U/I value. 
                        If FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("supply") Then
                            ' === Command generator to fetch analog input values === 
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' === Command generator to fetch analog input values === 
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP051_PotiValues", "")
                            ' Comparator channels need two reads: potentiometer values first, then
                            ' comparator values.
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("Temperature") Then
                            ' Matches the three on-module temperature texts only, because external
                            ' sensor texts use "Tempera.".
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP053_ModuleTemperatures", "")
                        ElseIf FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("Tempera. ext. sensor") Then
                            ' External sensor channels request FSP066 instead of the module
                            ' temperatures.
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP066_ADT7410Temperatures", "")

                        ElseIf FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("Controller1") _
                            Or FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("AdderSumOut") Then
                            ' === Command generator to fetch analog input values === 
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP079_Controller_1_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("Controller2") Then
                            ' === Command generator to fetch analog input values === 
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP089_Controller_2_Values", "")

                        ElseIf FriendGlobal_strctDataLogger(iDataLoggerLoop).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' === Command generator to fetch analog input values === 
                            mod_Events_WriteIntoUSBSendBuffer("RD",
                                                               strctModulePosition.iUSINr,
                                                               strctModulePosition.iModuleNr,
                                                               "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next
            End If
        End If
    End Sub

End Class
End Namespace
