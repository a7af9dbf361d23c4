' Part of a partial form class that turns on-screen settings into hex-encoded "WR" requests and
' polls live module data with "RD" requests, all queued through mod_Events_WriteIntoUSBSendBuffer
' for the USI and module numbers held in strctModulePosition. Text boxes are checked and
' reformatted when focus leaves them, once bFormCompletelyLoaded is set. Button handlers build
' concatenated hex payloads from multiplexer controls and from DAC gain and offset text. A reset
' command is sent after a Yes answer to a prompt. A timer tick, slowed when the send buffer fills
' up, queues reads for the selected tab and fills labels from shared class fields.
#Region "   Imports"

Imports System.Runtime.InteropServices.Marshal

Imports PTISNET_VB.NetClass
Imports ShowMessage.ShowMessage

Imports Power_Config_Advanced.ProjectWideConstants
Imports Power_Config_Advanced.ProjectWideVariables
Imports System.Threading

#End Region


Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "   Form / Control events"

#Region "   UserInterface only"


#End Region

    ''' <summary>
    ''' Shared Leave handler for the four time text boxes, so each one is checked against the same 0
    ''' to 15 range with unit "sec" and format "0".
    ''' </summary>
    Private Sub tbo_TimeValues_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles tbo_BlockingTimeForReclosing.Leave, tbo_BlockingTimeBeforeControllerEnables.Leave, tbo_ChargingTimeForTheCapacitorBank.Leave, tbo_WaitTime2Value.Leave
        Dim tbo As TextBox = eventSender
        ' Drops the first four characters of the control name, e.g. "tbo_WaitTime2Value" becomes
        ' "WaitTime2Value", which is then used in the message text passed to the check.
        Dim lsTemp As String = Microsoft.VisualBasic.Right(tbo.Name, Len(tbo.Name) - 4)

        ' Leave events raised while the form is still loading are ignored, so values set during
        ' load are not checked or reformatted. Otherwise the box text is replaced by whatever the
        ' check function returns.
        If bFormCompletelyLoaded Then tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 15, 0, "The """ & lsTemp & """ must not", "sec", "0", lsTemp, False)
    End Sub

    ''' <summary>
    ''' Passes this form's Name, so the called routine receives which form asked for the
    ''' dummy-module USI connection.
    ''' </summary>
    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(eventSender As Object, eventArgs As EventArgs) Handles btn_DefineHS_DummyModuleUSI3.Click
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

#End Region

#Region "   Writing Parameters to FPGA or aTCA"

    ''' <summary>
    ''' Sends four multiplexer parameters in a row, each as one "WR" request. Each payload joins the
    ''' controls' hex strings with the highest-numbered control first, so the string order fixes
    ''' which part of the payload each selection fills. Reordering the terms changes what is
    ''' written.
    ''' </summary>
    Friend Sub WriteHighSpeedParam()
        ' The two return-channel pre-mux selections (Out2, then Out1) follow the four output mux
        ' controls at the end of this payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP113_Backchannel_SourceSelectionMultiplexer", _
                                         HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                         HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue & _
                                         HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue)

        ' Only four input mux controls make up this payload, so it is shorter than the other
        ' three.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP114_Highspeed_SourceSelectionMultiplexer", _
                                         HighspeedInputMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedInputMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedInputMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         HighspeedInputMuxControl1.f_sMuxSelectedIndexAsHexValue)

        ' The two ADC slave-to-master selections are appended after the four slave-to-master
        ' controls, in the same high-to-low order.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer", _
                                         BtB_SlaveToMasterMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_SlaveToMasterMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_SlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_SlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_ADCSlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_ADCSlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue)

        ' Same layout as the slave-to-master payload, built from the master-to-slave controls.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer", _
                                         BtB_MasterToSlaveMuxControl4.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_MasterToSlaveMuxControl3.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_MasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_MasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_ADCMasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue & _
                                         BtB_ADCMasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue)
    End Sub


    ''' <summary>
    ''' The button only forwards to WriteHighSpeedParam, which is Friend so other code can send the
    ''' same parameters without a click.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(eventSender As Object, eventArgs As EventArgs) Handles btn_WrHS_Param.Click
        WriteHighSpeedParam()
    End Sub

    ''' <summary>
    ''' Shared Leave handler for the four DAC gain boxes. Limits come from cdMinDACGainValue and
    ''' cdMaxDACGainValue, and values are formatted as "0.0000".
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        Dim tbo As TextBox = eventSender
        ' Removes the "tbo_" prefix, e.g. "tbo_DACGain_3" becomes "DACGain_3". The result is used
        ' in the message and, prefixed with "DAC ", as a further argument.
        Dim lsTemp As String = Microsoft.VisualBasic.Right(tbo.Name, Len(tbo.Name) - 4)

        ' Skipped during form load, as with the time boxes.
        If bFormCompletelyLoaded Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & lsTemp & " value must not", "", "0.0000", "DAC " & lsTemp, False)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the gain handler, but checked against the DAC offset limits
    ''' cdMinDACOffsetValue and cdMaxDACOffsetValue.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        Dim tbo As TextBox = eventSender
        ' Name prefix stripped in the same way, e.g. "tbo_DACOffset_2" becomes "DACOffset_2".
        Dim lsTemp As String = Microsoft.VisualBasic.Right(tbo.Name, Len(tbo.Name) - 4)

        ' No check until bFormCompletelyLoaded is set.
        If bFormCompletelyLoaded Then
            tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, _
                                                       "The " & lsTemp & " value must not", "", "0.0000", "DAC " & lsTemp, False)
        End If
    End Sub

    ''' <summary>
    ''' Declared Friend with no parameters, so it runs both from the button's Click and as a direct
    ''' call. It sends two parameters: the DAC source selection with inversion flags, then the gain
    ''' and offset of all four DACs.
    ''' </summary>
    Friend Sub btn_SetDACConfiguartion_Click() Handles btn_SetDACConfiguartion.Click

        '//NOTE: mulitline strings can be concatenated the following way 
        Dim liInvertedOutputValue As Long = 0
        ' The inverted-output flag of each DAC is passed with its own position, 0 for DAC1 up to 3
        ' for DAC4. The four results are added into one value.
        liInvertedOutputValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        ' Adding rather than OR-ing relies on each position giving a separate value, so the sum
        ' keeps the four flags apart.
        liInvertedOutputValue += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        liInvertedOutputValue += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        ' After this line liInvertedOutputValue carries all four DAC inversion flags.
        liInvertedOutputValue += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' The combined inversion value, converted with a width of 2, leads the payload. The DAC
        ' mux selections follow from DAC4 down to DAC1, matching the high-to-low order used in
        ' WriteHighSpeedParam.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP110_DACxSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(liInvertedOutputValue, 2) & _
                                          MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' For each DAC in turn, 1 to 4, the gain comes before the offset. Gain is scaled by 2^22
        ' before conversion with width 6, e.g. a gain of 1.0 gives 4194304 and 0.5 gives 2097152.
        ' Offset goes through mod_Convert_DoubleToHexString with the fixed arguments 6, 11, -11,
        ' 32 and the constant shown. The text boxes are converted here without the range check
        ' that runs on Leave, so the values sent are whatever the boxes hold now.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                         strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                         "FSP111_DACGain_Offset", _
                                         mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 2 ^ 22, 6) & _
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                         mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 2 ^ 22, 6) & _
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                         mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 2 ^ 22, 6) & _
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                         mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 2 ^ 22, 6) & _
                                         mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Asks for confirmation first. Only a DialogResult.Yes answer leads to the reset command; any
    ''' other answer sends nothing.
    ''' </summary>
    Private Sub PrepareForReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_PrepareForReset.Click
        If ShowMsg("Do you really want to prepare the module for a reset?", "", , , , _
                   "Prepare for reset.", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
            ' The actual send is in a separate Friend method, so callers that skip the dialog can
            ' still send it.
            frm_PSMIIPortA_7_2_ExecutePrepareForReset()
        End If
    End Sub

    ''' <summary>
    ''' Writes the fixed payload "5000" to the FSP010 slave command parameter. No prompt is shown
    ''' here; the confirmation lives only in PrepareForReset_Click.
    ''' </summary>
    Friend Sub frm_PSMIIPortA_7_2_ExecutePrepareForReset()
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                          "FSP010_ModuleCommands_Slave", _
                                          "5000")
    End Sub


#End Region

#Region "   process timer events"

    ''' <summary>
    ''' Polling handler. It does work only when the device is open, no flash programming is running
    ''' and no parameter write is filling the send buffer, so reads are not mixed into those
    ''' operations.
    ''' </summary>
    Private Sub Timer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer100ms.Tick

        If bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not bCurrentlyWritingParametersIntoUSBSendBuffer Then

            ' Slows polling as the send buffer fills. The counter must reach the current fill
            ' percentage before a tick does any work. Example: at 30 percent, 30 ticks only add to
            ' the counter, the 31st runs and resets it. At 0 percent, every tick runs.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                ' Reset before the checks below, so a tick that passes the buffer test but fails
                ' the window or attribute test still starts a new wait.
                iSkipTimerExecutionCounter = 0
                ' Polls only when the form is not minimized, is the active window, and its
                ' module's attributes have the &H10000 bit set. VB's And evaluates every operand
                ' here, not just until one is False.
                If Not WindowState = FormWindowState.Minimized And GetActiveWindow = Me.Handle _
                And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then

                    '//frm_PSMIIPortA_7_2 has different structure, thus, just one "Real Life View" Tab
                    Select Case Tab_Control_Select.SelectedIndex
                        ' Environment tab: queues seven read requests, then fills labels from
                        ' shared FriendClass fields. Nothing in this handler waits for replies to
                        ' the requests it just queued.
                        Case 0 ' "Environment" Tab
                            If chk_EnvironmentLiveView.Checked Then

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                  "FSP050_SupplyMonitoring", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                  "FSP051_PotiValues", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                  "FSP052_ComparatorValues", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                  "FSP053_ModuleTemperatures", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                  "FSP054_HS_ADC_Values", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                  "FSP001_ModuleStatus", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                 strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                 "FSP011_ModuleInterlocksMask_n", "")

                                ' Runs after the reads are queued and before the labels are
                                ' filled.
                                DecodeFSP001()

                                ' Supply voltages are shown with two decimals and a "V" suffix.
                                lbl_ModuleDigitalPowerPos1_2V.Text = Format(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos2_5V.Text = Format(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos3_3V.Text = Format(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos5_0V.Text = Format(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos12_0V.Text = Format(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = Format(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos2_75V.Text = Format(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") & "V"

                                ' Each supply label is colored from its value, its own max and min
                                ' limits, and the coral and green colors passed in that order.
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V _
                                                      , dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V _
                                                      , dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V _
                                                      , dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V _
                                                      , dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V _
                                                      , dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V _
                                                      , dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V _
                                                      , dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V _
                                                      , cColorLightCoral, cColorLightGreen)


                                ' Temperatures use format "00", so whole degrees with at least two
                                ' digits, e.g. 7.4 shows as "07°C".
                                lbl_EnvironmentTemperatureValue.Text = Format(FriendClass_dEnvironmentTemperatureValue, "00") & "°C"
                                lbl_FPGATemperatureValue.Text = Format(FriendClass_dFPGATemperatureValue, "00") & "°C"
                                lbl_RegulatorTemperatureValue.Text = Format(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                                ' Temperature limits come from FriendClass fields, not from the
                                ' d…-prefixed limit variables used for the supplies.
                                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue _
                                                      , FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue _
                                                      , FriendClass_dMaxFPGATemperatureValue, FriendClass_dMinFPGATemperatureValue _
                                                      , cColorLightCoral, cColorLightGreen)
                                lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue _
                                                      , FriendClass_dMaxRegulatorTemperatureValue, FriendClass_dMinRegulatorTemperatureValue _
                                                      , cColorLightCoral, cColorLightGreen)
                                ' Four high-speed ADC readings, array elements 1 to 4, are spread
                                ' over two ADCs with two values each.
                                lbl_HsADC1Value1.Text = Format(FriendClass_dHS_ADC_Value(1), "0.00") & "V"
                                lbl_HsADC1Value2.Text = Format(FriendClass_dHS_ADC_Value(2), "0.00") & "V"
                                lbl_HsADC2Value1.Text = Format(FriendClass_dHS_ADC_Value(3), "0.00") & "V"
                                lbl_HsADC2Value2.Text = Format(FriendClass_dHS_ADC_Value(4), "0.00") & "V"

                                Dim liComparatorCounter As Integer
                                ' Seven comparators, indices 0 to 6. Labels are found by name with
                                ' suffixes 1 to 7, so each named label must exist directly in
                                ' TabEnvironmentData.Controls. A missing name returns Nothing and
                                ' the cast member access would then throw.
                                For liComparatorCounter = 0 To 6
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(liComparatorCounter).dPosAdjustedThresholdValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(liComparatorCounter).dNegAdjustedThresholdValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(liComparatorCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(liComparatorCounter).dDirectMeasuredValue, "0.00") & "V"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(liComparatorCounter + 1, "0")), Label).Text = Format(FriendClass_strctComparatorModule(liComparatorCounter).dFilteredMeasuredValue, "0.00") & "V"

                                    ' In live view the comparator labels are always set green; no
                                    ' limit check is applied to them.
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightGreen
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightGreen
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightGreen
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightGreen
                                Next

                            Else

                                ' Live view is off: every value label shows "---" on coral so
                                ' stale readings are not mistaken for current ones.
                                lbl_ModuleDigitalPowerPos1_2V.Text = "---"
                                lbl_ModuleDigitalPowerPos2_5V.Text = "---"
                                lbl_ModuleDigitalPowerPos3_3V.Text = "---"
                                lbl_ModuleDigitalPowerPos5_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos12_0V.Text = "---"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos2_75V.Text = "---"

                                lbl_ModuleDigitalPowerPos1_2V.BackColor = cColorLightCoral
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = cColorLightCoral
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = cColorLightCoral
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = cColorLightCoral
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = cColorLightCoral
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = cColorLightCoral
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = cColorLightCoral


                                lbl_EnvironmentTemperatureValue.Text = "---"
                                lbl_FPGATemperatureValue.Text = "---"
                                lbl_RegulatorTemperatureValue.Text = "---"

                                lbl_EnvironmentTemperatureValue.BackColor = cColorLightCoral
                                lbl_FPGATemperatureValue.BackColor = cColorLightCoral
                                lbl_RegulatorTemperatureValue.BackColor = cColorLightCoral

                                Dim liComparatorCounter As Integer
                                ' Same seven name-addressed comparator label sets as in the live
                                ' branch, here blanked and colored coral.
                                For liComparatorCounter = 0 To 6
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).Text = "---"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).Text = "---"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(liComparatorCounter + 1, "0")), Label).Text = "---"
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(liComparatorCounter + 1, "0")), Label).Text = "---"

                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightCoral
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightCoral
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightCoral
                                    CType(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format(liComparatorCounter + 1, "0")), Label).BackColor = cColorLightCoral
                                Next
                            End If

                        ' Interlocks tab: queues reads of potentiometer values, interlock states
                        ' and enables. Then each of the 32 interlock entries in the list control
                        ' is filled from shared data.
                        Case 1 ' "Interlocks" Tab
                            If InterlocklistControl.pbchk_LiveView_Checked Then
                                Dim liComparatorIndex As Integer
                                Dim liInterlockIndex As Integer

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                                  strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                                  "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                          "FSP004_ModuleInterlocks", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                          strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                          "FSP005_InterlocksEnable", "")

                                ' Each pass sets the control's properties for one interlock index,
                                ' then copies them into the list. The setters must run before
                                ' CopyInterlockActualValuesIntoInterlockList.
                                For liInterlockIndex = 0 To 31
                                    Select Case liInterlockIndex
                                        ' Even interlocks 0 to 14 use the positive threshold of
                                        ' comparator index/2, e.g. interlock 6 uses comparator 3.
                                        ' The division gives a whole number here, so
                                        ' Convert.ToInt32 does not round.
                                        Case 0, 2, 4, 6, 8, 10, 12, 14
                                            liComparatorIndex = Convert.ToInt32(liInterlockIndex / 2)
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(liComparatorIndex).dPosAdjustedThresholdValue
                                        ' Odd interlocks 1 to 15 use the negative threshold of
                                        ' comparator (index-1)/2, e.g. interlock 5 uses comparator
                                        ' 2. Indices 16 to 31 match no case, so the measured value
                                        ' property keeps whatever was last assigned to it.
                                        Case 1, 3, 5, 7, 9, 11, 13, 15
                                            liComparatorIndex = Convert.ToInt32((liInterlockIndex - 1) / 2)
                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(liComparatorIndex).dNegAdjustedThresholdValue
                                    End Select

                                    ' Pending, memorized and jumper-armed states come from
                                    ' FriendClass_strctInterlockData for every index 0 to 31.
                                    InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(liInterlockIndex).bInterlockNotPending
                                    InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(liInterlockIndex).bInterlockNotMemorized
                                    InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(liInterlockIndex).bInterlockArmedByHWJumperActualValue

                                    ' The bit index is set last, just before the copy, so the copy
                                    ' call sees the index together with the values set above.
                                    InterlocklistControl.piInterlockBitIndex = liInterlockIndex
                                    InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()
                                Next

                                ' Refreshes once after all 32 entries are copied, not after each
                                ' one.
                                InterlocklistControl.RefreshInterlockList()
                            End If

                            '//New: Beacause PSM-IIA has it's protection functions in the BackplaneConnector(RR)FPGA
                        Case 2 ' "Protection Handler" Tab
                            ' Protection Handler tab: with controller live view on, queues reads
                            ' of five controller value parameters in the order shown.
                            If chk_ControllerLiveView.Checked Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                       strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                       "FSP079_Controller_1_Values", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                       strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                       "FSP089_Controller_2_Values", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                       strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                       "FSP139_Controller_2_Values", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                       strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                       "FSP099_Controller_3_Values", "")

                                mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                       strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                                       "FSP109_Controller_4_Values", "")
                            End If

                            ' Runs on every polling tick for this tab, whether or not controller
                            ' live view is checked. A selected index above 0 shows the PTF labels
                            ' and hides the STF ones; 0 or below does the opposite.
                            If muxc_STFPTF_FiringSignalsCfg.piMuxSelectedIndex > 0 Then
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
                    End Select

                End If
            Else
                ' Ticks that fall short of the fill-percentage threshold only advance the counter.
                ' Ticks blocked by the device, flash or write-buffer check leave it unchanged.
                iSkipTimerExecutionCounter += 1
            End If
        End If

    End Sub

#End Region

End Class
End Namespace
