' Handles high-speed multiplexer routing, analog output (DAC) settings, the prepare-for-reset
' command and periodic live-data refresh for one module. Every request goes through
' mod_Events_WriteIntoUSBSendBuffer, addressed by strctModulePosition (USI number and module
' number), as "WR" with a hex-string value or "RD" with an empty value. The write paths build
' their value strings by joining hex text from mux controls or converted text-box numbers, so the
' order of joining fixes where each setting lands. The 100 ms timer is throttled by the
' send-buffer fill level. It then queues reads for the selected tab only and refreshes labels from
' shared FriendClass_ values on the same tick.
Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Public Methods"


    ''' <summary>
    ''' Sends four multiplexer parameters in sequence. It is Friend so other code can push the
    ''' routing without the button. Each value is plain concatenation with no separators. The
    ''' highest-numbered control comes first and the pre-mux or ADC controls come last. Changing the
    ''' order of the terms moves a control's digits to another field of the parameter.
    ''' </summary>
    Friend Sub WriteHighSpeedParam()
        ' Backchannel value: output mux controls 4 down to 1, followed by return-channel pre-mux
        ' outputs 2 and 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_Backchannel_SourceSelectionMultiplexer", HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue & HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue & HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue & HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue)
        ' Input selection has only the four mux controls, so this value is shorter than the other
        ' three.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP114_Highspeed_SourceSelectionMultiplexer", HighspeedInputMuxControl4.f_sMuxSelectedIndexAsHexValue & HighspeedInputMuxControl3.f_sMuxSelectedIndexAsHexValue & HighspeedInputMuxControl2.f_sMuxSelectedIndexAsHexValue & HighspeedInputMuxControl1.f_sMuxSelectedIndexAsHexValue)
        ' Slave-to-master value uses the same layout as the master-to-slave write below: four mux
        ' controls, then ADC controls 2 and 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer", BtB_SlaveToMasterMuxControl4.f_sMuxSelectedIndexAsHexValue & BtB_SlaveToMasterMuxControl3.f_sMuxSelectedIndexAsHexValue & BtB_SlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & BtB_SlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                    BtB_ADCSlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & BtB_ADCSlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue)
        ' Mirrors the slave-to-master write with the master-to-slave controls. Both must keep the
        ' same term order.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer", BtB_MasterToSlaveMuxControl4.f_sMuxSelectedIndexAsHexValue & BtB_MasterToSlaveMuxControl3.f_sMuxSelectedIndexAsHexValue & BtB_MasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & BtB_MasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                      BtB_ADCMasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & BtB_ADCMasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue)

    End Sub

#End Region

#Region "Tab Highpseed"


    ''' <summary>
    ''' The button only delegates, so the click and direct calls to WriteHighSpeedParam send
    ''' identical data.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

#End Region

#Region "Analog Outputs"

    ''' <summary>
    ''' One handler serves all four gain boxes and works out which box fired from the sender.
    ''' Formatting the text on Leave keeps it in a form that btn_SetDACConfiguartion_Click can parse
    ''' later.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        Dim CurrentTextBox As TextBox = DirectCast(sender, TextBox)
        ' Drops the first four characters of the control name. For "tbo_DACGain_1" (13
        ' characters), Right(name, 9) gives "DACGain_1". That text is used in both the message
        ' prefix and the "DAC DACGain_1" caption. Renaming the boxes changes this text.
        Dim sGainNumeration As String = Strings.Right(CurrentTextBox.Name, Len(CurrentTextBox.Name) - 4)

        ' Leave can fire while the form is still being set up. The check keeps text that is only
        ' being initialised from being reformatted.
        If bFormCompletelyLoaded = True Then
            ' The box text is replaced by whatever the checker returns. That result is checked
            ' against cdMinDACGainValue..cdMaxDACGainValue and formatted to four decimals.
            CurrentTextBox.Text = mod_Strings_CheckAndFormatValue(CurrentTextBox.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & sGainNumeration & " value must not", "", "0.0000", "DAC " & sGainNumeration, False)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the gain handler, but with the offset limits. For "tbo_DACOffset_2", the name
    ''' slice gives "DACOffset_2" even though the variable is called sGainNumeration.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        Dim CurrentTextBox As TextBox = DirectCast(sender, TextBox)
        Dim sGainNumeration As String = Strings.Right(CurrentTextBox.Name, Len(CurrentTextBox.Name) - 4)

        If bFormCompletelyLoaded = True Then
            CurrentTextBox.Text = mod_Strings_CheckAndFormatValue(CurrentTextBox.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & sGainNumeration & " value must not", "", "0.0000", "DAC " & sGainNumeration, False)
        End If
    End Sub

    ''' <summary>
    ''' The parameter-less signature is accepted by Handles through relaxed delegate binding. It
    ''' also lets other code call this directly as Friend. Two writes follow: the source selection
    ''' with the inversion mask, then gain and offset for all four DACs.
    ''' </summary>
    Friend Sub btn_SetDACConfiguartion_Click() Handles btn_SetDACConfiguartion.Click
        ' Starts at zero so the four summed bit contributions build the inversion mask from
        ' nothing.
        Dim lInvertedOutputBitValue As Long = 0

        ' DAC1 through DAC4 use bit positions 0 to 3. The results are added, so each DAC must keep
        ' its own position or the sum would mix flags.
        lInvertedOutputBitValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lInvertedOutputBitValue += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lInvertedOutputBitValue += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lInvertedOutputBitValue += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' Value layout: the inversion mask as two hex digits, then the mux selections for DAC4
        ' down to DAC1. This is the same descending order as the high-speed writes.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lInvertedOutputBitValue, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        ' Unlike the mux fields, these fields run DAC1 to DAC4 in ascending order, each as gain
        ' then offset, each six hex digits wide. Gain is scaled by 2^22 and converted with CLng.
        ' For example, 1.0000 gives 4194304 (hex 400000) and 0.5000 gives 2097152 (hex 200000).
        ' Offsets use mod_Convert_DoubleToHexString with one fixed argument set, repeated
        ' identically for each DAC. The text is read as the boxes currently show it.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * (2 ^ 22)), 6) & _
                                                                                                              mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11, -11, 32, (11 / (2 ^ 31))) & _
                                                                                                              mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * (2 ^ 22)), 6) & _
                                                                                                              mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11, -11, 32, (11 / (2 ^ 31))) & _
                                                                                                              mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * (2 ^ 22)), 6) & _
                                                                                                              mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11, -11, 32, (11 / (2 ^ 31))) & _
                                                                                                              mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * (2 ^ 22)), 6) & _
                                                                                                              mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11, -11, 32, (11 / (2 ^ 31))))
    End Sub

#End Region

#Region "Tab Firing Signals Config"

    ''' <summary>
    ''' Asks for confirmation before sending the reset preparation. No is the default button, so
    ''' pressing Enter does not send the command.
    ''' </summary>
    Private Sub PrepareForReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PrepareForReset.Click
        Const cMsg As String = "Do you really want to prepare the module for a reset?"
        Const cTitle As String = ""
        Dim cmdButtons As ShowMessage.ShowMsgButtons
        Dim cmdImage As ShowMessage.ShowMsgImage
        Dim cmdDefaultButton As ShowMessage.ShowMsgDefaultButton

        cmdImage = ShowMessage.ShowMsgImage.Question
        cmdButtons = ShowMessage.ShowMsgButtons.YesNo
        cmdDefaultButton = ShowMessage.ShowMsgDefaultButton.Button2

        ' Only an explicit Yes reaches the send. Any other dialog result leaves the module
        ' untouched.
        If ShowMessage.ShowMessage.ShowMsg(cMsg, cTitle, cmdImage, cmdButtons, cmdDefaultButton, "Prepare for reset.", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
            ' The actual write lives in a separate Friend method, so callers that need no dialog
            ' can send it directly.
            frm_PSMIIPortA_7_1_ExecutePrepareForReset()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Writes the fixed value "5000" to FSP010_ModuleCommands_Slave for the addressed module. There
    ''' is no confirmation at this level.
    ''' </summary>
    Friend Sub frm_PSMIIPortA_7_1_ExecutePrepareForReset()

        '--- send setpoint "PrepareForReset" to slave
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP010_ModuleCommands_Slave", "5000")

    End Sub

#End Region

#Region "Refresh Page"

    ''' <summary>
    ''' Runs on every tick of Timer100ms. All communication is gated by the device being open, no
    ''' flash programming in progress and no parameter write filling the send buffer. Reads are also
    ''' throttled by buffer fill and limited to the foreground form and its selected tab.
    ''' </summary>
    Private Sub Timer_Tick(sender As System.Object, e As System.EventArgs) Handles Timer100ms.Tick
        ' The three flags are checked on every tick. While any of them blocks, the tick does
        ' nothing, not even advancing the skip counter.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer = False Then
            '-- new policy: we read the values only if the whole client buffer has been sent (otherwise the buffer on client is still full)
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' The counter is compared to the current fill percentage, which is re-read each
                ' tick. At 0% every tick proceeds. At 30%, ticks with the counter at 0 to 29 only
                ' increment it, and the tick where it reaches 30 resets it and proceeds. That
                ' gives one pass in 31 ticks.
                iSkipTimerExecutionCounter = 0
            Else
                ' Counting up instead of working now means a fuller buffer waits longer before
                ' more reads are added.
                iSkipTimerExecutionCounter += 1
                ' Leaves before any read is queued or any label is touched, so skipped ticks
                ' change nothing on screen.
                Exit Sub
            End If

            '-- 1. If this form is the foreground window then all parameters of this form are read cyclically
            If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then
                ' Reached only if the form is not minimized, is the active window, and the
                ' module's attributes have bit &H10000 set. Only the tab currently shown gets
                ' reads queued, so hidden tabs cost no traffic.
                Select Case Tab_Control_Select.SelectedIndex
                    Case 0 'Environment Data 
                        ' With live view off, no reads are queued for this tab and the labels show
                        ' "---".
                        If chk_EnvironmentLiveView.Checked Then
                            ' Five environment parameters are queued as reads with empty values,
                            ' followed by module status and interlock mask.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Values", "")


                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", "")

                            ' Runs on each live tick before the labels are filled, after the reads
                            ' above have been queued.
                            DecodeFSP001()
                            ' Labels show whatever the FriendClass_ values hold at this moment,
                            ' with two decimals and a "V" suffix. They are not taken from the read
                            ' calls queued just above.
                            lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                            lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                            lbl_ModuleAnalogPowerPos2_75V.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") & "V"

                            ' Each voltage label's color comes from its value, its max and min
                            ' limits, and the two colors. All seven calls use the same argument
                            ' order, max before min.
                            lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                            '--Temperature
                            lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") & "°C"
                            ' The "00" format rounds to whole degrees with at least two digits, so
                            ' 7.6 shows as "08".
                            lbl_FPGATemperatureValue.Text = Format(FriendClass_dFPGATemperatureValue, "00") & "°C"
                            lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                            ' Temperature limits come from FriendClass_ fields, while the voltage
                            ' limits above come from the d-prefixed fields.
                            lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue, FriendClass_dMaxFPGATemperatureValue, FriendClass_dMinFPGATemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                            lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, FriendClass_dMaxRegulatorTemperatureValue, FriendClass_dMinRegulatorTemperatureValue, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                            '-- High Speed Values
                            lbl_HsADC1Value1.Text = Format(FriendClass_dHS_ADC_Value(1), "0.00") & "V"
                            ' FriendClass_dHS_ADC_Value indexes 1 to 4 map to ADC1 value 1 and 2,
                            ' then ADC2 value 1 and 2. Index 0 is not displayed.
                            lbl_HsADC1Value2.Text = Format(FriendClass_dHS_ADC_Value(2), "0.00") & "V"
                            lbl_HsADC2Value1.Text = Format(FriendClass_dHS_ADC_Value(3), "0.00") & "V"
                            lbl_HsADC2Value2.Text = Format(FriendClass_dHS_ADC_Value(4), "0.00") & "V"

                            ' Comparator entries 0 to 6 feed labels suffixed 1 to 7. Labels are
                            ' found by name in TabEnvironmentData.Controls, which searches direct
                            ' children only. A label that is missing or renamed gives Nothing, and
                            ' setting its Text then throws.
                            For iCounter As Integer = 0 To 6
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(iCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iCounter).dPosAdjustedThresholdValue, "0.00") & "V"
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(iCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iCounter).dNegAdjustedThresholdValue, "0.00") & "V"
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(iCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iCounter).dDirectMeasuredValue, "0.00") & "V"
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(iCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(iCounter).dFilteredMeasuredValue, "0.00") & "V"

                                ' Comparator labels are always colored green on live ticks. No
                                ' range check is applied to them, unlike the voltage and
                                ' temperature labels.
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightGreen
                            Next

                        Else
                            ' With live view off, every value label is blanked to "---" and
                            ' colored coral, so stale numbers are not left showing.
                            lbl_ModuleDigitalPowerPos1_2V.Text = "---"
                            lbl_ModuleDigitalPowerPos2_5V.Text = "---"
                            lbl_ModuleDigitalPowerPos3_3V.Text = "---"
                            lbl_ModuleDigitalPowerPos5_0V.Text = "---"
                            lbl_ModuleAnalogPowerPos12_0V.Text = "---"
                            lbl_ModuleAnalogPowerNeg12_0V.Text = "---"
                            lbl_ModuleAnalogPowerPos2_75V.Text = "---"


                            lbl_ModuleDigitalPowerPos1_2V.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleDigitalPowerPos2_5V.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleDigitalPowerPos3_3V.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleDigitalPowerPos5_0V.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleAnalogPowerPos2_75V.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleAnalogPowerPos12_0V.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_ModuleAnalogPowerNeg12_0V.BackColor = ProjectWideConstants.cColorLightCoral

                            lbl_EnvironmentTemperatureValue.Text = "---"
                            lbl_FPGATemperatureValue.Text = "---"
                            lbl_RegulatorTemperatureValue.Text = "---"
                            lbl_EnvironmentTemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_FPGATemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral
                            lbl_RegulatorTemperatureValue.BackColor = ProjectWideConstants.cColorLightCoral

                            ' Same name lookup as the live branch, so the same seven labels per
                            ' kind must exist here too.
                            For iCounter As Integer = 0 To 6
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(iCounter + 1, "0")), Label).Text = "---"
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(iCounter + 1, "0")), Label).Text = "---"
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(iCounter + 1, "0")), Label).Text = "---"
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(iCounter + 1, "0")), Label).Text = "---"

                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                                DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(iCounter + 1, "0")), Label).BackColor = ProjectWideConstants.cColorLightCoral
                            Next

                        End If
                    ' The interlock list control owns its live-view checkbox. This code only reads
                    ' its state through pbchk_LiveView_Checked.
                    Case 1 'Interlocks
                        If InterlocklistControl.pbchk_LiveView_Checked Then

                            ' Poti values, module interlocks and interlock enables are queued. The
                            ' list is then refilled from the FriendClass_ arrays on the same tick.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")

                            Dim iCounter As Integer
                            Dim iInterlockNumber As Integer

                            ' Walks all 32 interlock bits. Only bits 0 to 15 are paired with
                            ' comparator thresholds, with each comparator covering two adjacent
                            ' bits.
                            For iCounter = 0 To 31
                                Select Case iCounter
                                    Case 0, 2, 4, 6, 8, 10, 12, 14
                                        ' Even bits take the positive threshold of comparator
                                        ' bit/2. For example, bit 14 uses comparator 7, so indexes
                                        ' 0 to 7 of FriendClass_strctComparatorModule are read
                                        ' here.
                                        iInterlockNumber = Convert.ToInt32(iCounter / 2)
                                        iInterlockNumber = iInterlockNumber

                                        InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iInterlockNumber).dPosAdjustedThresholdValue
                                    Case 1, 3, 5, 7, 9, 11, 13, 15
                                        ' Odd bits take the negative threshold of comparator
                                        ' (bit-1)/2. Subtracting 1 first keeps the division exact.
                                        ' Otherwise Convert.ToInt32(5/2) would round 2.5 to 2 but
                                        ' Convert.ToInt32(7/2) would round 3.5 to 4, because of
                                        ' banker's rounding.
                                        iInterlockNumber = Convert.ToInt32((iCounter - 1) / 2)
                                        iInterlockNumber = iInterlockNumber

                                        InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iInterlockNumber).dNegAdjustedThresholdValue
                                End Select

                                ' Pending, memorized and jumper states come from the interlock
                                ' data entry for the same bit.
                                InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iCounter).bInterlockNotPending
                                InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iCounter).bInterlockNotMemorized
                                InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iCounter).bInterlockArmedByHWJumperActualValue

                                ' The bit index and all values are set on the control before the
                                ' copy call, which receives no arguments and works from those
                                ' properties.
                                InterlocklistControl.piInterlockBitIndex = iCounter
                                InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()

                            Next
                            ' The list is redrawn once after all 32 bits are copied, not once per
                            ' bit.
                            InterlocklistControl.RefreshInterlockList()
                        End If

                    ' On this tab, reads are queued only with live view on, but the STF/PTF label
                    ' switch below runs on every tick regardless.
                    Case 2 'Controller 

                        If chk_ControllerLiveView.Checked Then
                            ' Five controller parameter blocks are read, including FSP139, which
                            ' sits between the controller 2 and controller 3 reads.
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP139_Controller_2_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_Controller_3_Values", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_Controller_4_Values", "")
                        End If

                        '--  STf PTf configuration
                        '-- lo faccio qua in quanto è l'unico livello che mi conviene vedere anche quando switcho lo scorrimento dei parametri
                        If muxc_STFPTF_FiringSignalsCfg.piMuxSelectedIndex > 0 Then
                            ' A mux index above 0 shows the PTF label, vertical bar and node and
                            ' hides the STF labels. Index 0 does the reverse. The visibility
                            ' always follows the mux selection, even while live view is off.
                            lbl_STF_Cfg.Visible = False
                            lbl_PTF_Cfg.Visible = True
                            lbl_PTF_vertBar.Visible = True
                            lbl_PTF_Node.Visible = True
                            lbl_STF_orizBar.Visible = False
                        Else
                            lbl_STF_Cfg.Visible = True
                            lbl_PTF_Cfg.Visible = False
                            lbl_PTF_vertBar.Visible = False
                            lbl_PTF_Node.Visible = False
                            lbl_STF_orizBar.Visible = True
                        End If
                End Select '-- Select Case Tab_Control_Select.SelectedIndex

            Else
                '-- cancel cyclic reading and writing, if this Form is minimized or in the background
            End If

        Else
            '-- during a update process or a monitoring process it is very important to leave the bus free of communication for a very short time
            '-- communication break between cyclic reading

        End If
    End Sub

#End Region

End Class
End Namespace
