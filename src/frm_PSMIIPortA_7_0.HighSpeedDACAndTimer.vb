' Lets the user set up one module's high-speed multiplexers and its four DACs, prepare the module
' for a reset, and watch live values while the form is in front. Every module access goes through
' mod_Events_WriteIntoUSBSendBuffer as a "WR" or "RD" request, addressed by strctModulePosition
' and a named parameter, with write payloads built by joining the hex strings of the mux controls.
' The DAC gain and offset text boxes are range-checked and reformatted when the user leaves them,
' and the DAC button later reads that text. A timer is throttled by how full the USB send buffer
' is, queues read requests for the selected tab only, and paints labels from FriendClass_ fields
' that this code reads but does not set.
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Controls
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Windows_API

Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Form specific functions and subroutines"


    ''' <summary>
    ''' Sends the selected values of the high speed sources to the module
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub WriteHighSpeedParam()

        'Access to the parameter address FSP113_Backchannel_SourceSelectionMultiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP113_Backchannel_SourceSelectionMultiplexer", _
                                          HighspeedOutputMuxControl4.f_sMuxSelectedIndexAsHexValue() & HighspeedOutputMuxControl3.f_sMuxSelectedIndexAsHexValue() & _
                                          HighspeedOutputMuxControl2.f_sMuxSelectedIndexAsHexValue() & HighspeedOutputMuxControl1.f_sMuxSelectedIndexAsHexValue() & _
                                          HighSpeedReturnChannelPreMuxOut2.f_sMuxSelectedIndexAsHexValue() & HighSpeedReturnChannelPreMuxOut1.f_sMuxSelectedIndexAsHexValue())


        'Access to the parameter address FSP114_Highspeed_SourceSelectionMultiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP114_Highspeed_SourceSelectionMultiplexer", _
                                          HighspeedInputMuxControl4.f_sMuxSelectedIndexAsHexValue() & HighspeedInputMuxControl3.f_sMuxSelectedIndexAsHexValue() & _
                                          HighspeedInputMuxControl2.f_sMuxSelectedIndexAsHexValue() & HighspeedInputMuxControl1.f_sMuxSelectedIndexAsHexValue())

        'Access to the parameter address FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP115_ModuleToModule_SlaveToMasterSourceSelectionMultiplexer", _
                                          BtB_SlaveToMasterMuxControl4.f_sMuxSelectedIndexAsHexValue() & BtB_SlaveToMasterMuxControl3.f_sMuxSelectedIndexAsHexValue() & _
                                          BtB_SlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue() & BtB_SlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue() & _
                                          BtB_ADCSlaveToMasterMuxControl2.f_sMuxSelectedIndexAsHexValue() & BtB_ADCSlaveToMasterMuxControl1.f_sMuxSelectedIndexAsHexValue())

        'Access to the parameter address FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP116_ModuleToModule_MasterToSlaveSourceSelectionMultiplexer", _
                                          BtB_MasterToSlaveMuxControl4.f_sMuxSelectedIndexAsHexValue() & BtB_MasterToSlaveMuxControl3.f_sMuxSelectedIndexAsHexValue() & _
                                          BtB_MasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue() & BtB_MasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue() & _
                                          BtB_ADCMasterToSlaveMuxControl2.f_sMuxSelectedIndexAsHexValue() & BtB_ADCMasterToSlaveMuxControl1.f_sMuxSelectedIndexAsHexValue())

    End Sub

    ''' <summary>
    ''' Only calls WriteHighSpeedParam, which is Friend, so other code can queue the same four
    ''' writes without a click.
    ''' </summary>
    Private Sub btn_WrHS_Param_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WrHS_Param.Click


        ' WriteHighSpeedParam queues FSP113, FSP114, FSP115 and FSP116 in that order. Each payload
        ' joins the controls from the highest number down to 1, and FSP113, FSP115 and FSP116 then
        ' add their two extra controls, again 2 before 1. Control 1 of each group therefore ends
        ' up in the rightmost characters. Changing the join order would put selections into other
        ' fields of the parameter.
        WriteHighSpeedParam()

    End Sub

    ''' <summary>
    ''' One handler is shared by all four gain boxes. It runs on Leave, so the value is checked when
    ''' focus moves away, not on each keystroke.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        ' The handler is wired only to TextBoxes, so the cast holds. Any other sender would raise
        ' InvalidCastException.
        Dim tbo_DACGain As TextBox = DirectCast(sender, TextBox)
        Dim sName As String

        ' Drops the first four characters of the control name, for example "tbo_DACGain_1" (13
        ' characters) keeps 9 and gives "DACGain_1". That text goes into the message and the
        ' title. A name shorter than four characters would pass a negative length to Strings.Right
        ' and raise ArgumentException.
        sName = Strings.Right(tbo_DACGain.Name, Len(tbo_DACGain.Name) - 4)

        ' Nothing happens until bFormCompletelyLoaded is set, so Leave events during form setup
        ' neither change the text nor show a message. After that, the returned string replaces the
        ' text. btn_SetDACConfiguartion_Click therefore reads a value already checked against
        ' cdMinDACGainValue and cdMaxDACGainValue with the "0.0000" format.
        If bFormCompletelyLoaded Then tbo_DACGain.Text = mod_Strings_CheckAndFormatValue(tbo_DACGain.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)

    End Sub
    ''' <summary>
    ''' Same pattern as the gain handler, shared by the four offset boxes.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        Dim tbo_DACOffset As TextBox = DirectCast(sender, TextBox)
        Dim sName As String

        ' For example, "tbo_DACOffset_2" gives "DACOffset_2", so the message reads "The
        ' DACOffset_2 value must not" and the title reads "DAC DACOffset_2".
        sName = Strings.Right(tbo_DACOffset.Name, Len(tbo_DACOffset.Name) - 4)

        ' Checked against the offset limits cdMinDACOffsetValue and cdMaxDACOffsetValue. As with
        ' the gain, nothing is checked before the form has fully loaded.
        If bFormCompletelyLoaded Then tbo_DACOffset.Text = mod_Strings_CheckAndFormatValue(tbo_DACOffset.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)

    End Sub
    ''' <summary>
    ''' The handler takes no parameters, which Handles accepts for the Click event, and it is
    ''' Friend, so other code can call it directly. It queues two writes in order: FSP110, with the
    ''' DAC mux selections and inversion flags, then FSP111, with gain and offset for all four DACs.
    ''' Both are built from the current state of the controls.
    ''' </summary>
    Friend Sub btn_SetDACConfiguartion_Click() Handles btn_SetDACConfiguartion.Click

        ' Collects one flag bit per DAC mux from pbInvertedOutput. Bit n belongs to DAC n+1, as
        ' the table below states.
        Dim lDAC_x_SourceSelection As Long
        ' DAC_SourceSelection: Bit to mux assignment
        ' Bit 0: Mux Control DAC 1
        ' Bit 1: Mux Control DAC 2
        ' Bit 2: Mux Control DAC 3
        ' Bit 3: Mux Control DAC 4

        lDAC_x_SourceSelection = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        ' Example, if each call yields 2 to the power of the bit for a set flag and 0 otherwise:
        ' with DAC1 and DAC3 inverted, the sum is 1 + 4 = 5, sent as "05".
        lDAC_x_SourceSelection = lDAC_x_SourceSelection + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        ' Each call uses a different bit position, so adding works like OR. Reusing a position
        ' would carry into the next bit and change another DAC's flag.
        lDAC_x_SourceSelection = lDAC_x_SourceSelection + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        ' The FSP110 payload is two hex characters of the inversion flags followed by the mux
        ' selections of DAC 4 down to DAC 1. In FSP111 each DAC from 1 to 4 gets six characters of
        ' gain, then six of offset. The gain is multiplied by 4194304 and rounded by CLng, so 1.0
        ' becomes 4194304 and 0.5 becomes 2097152. The offset is converted with the fixed
        ' arguments shown.
        lDAC_x_SourceSelection = lDAC_x_SourceSelection + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        'Access to the parameter address FSP110_DACxSourceSelectionMultiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP110_DACxSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(lDAC_x_SourceSelection, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() & _
                                          MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() & _
                                          MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())

        'Access to the parameter address FSP111_DACGain_Offset
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP111_DACGain_Offset", _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304.0), 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304.0), 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304.0), 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304.0), 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Handles the click on the button 'PrepareForReset'
    ''' </summary>
    ''' <param name="sender">Sender of the event (button).</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub PrepareForReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_PrepareForReset.Click

        ' Holds the question text and the button the user picked in the confirmation dialog.
        Dim sQuestion As String
        Dim sMessageBoxText As String
        Dim lResultDialog As DialogResult


        ' The question is shown with an empty message text under it.
        sQuestion = "Do you really want to prepare the module for a reset?"
        sMessageBoxText = ""

        ' Button2, the "No" of a Yes/No pair, is the default, so pressing Enter does not start the
        ' reset preparation.
        lResultDialog = ShowMessage.ShowMessage.ShowMsg(sQuestion, sMessageBoxText, ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YesNo, ShowMessage.ShowMsgDefaultButton.Button2, "Prepare for reset.", "Microsoft Sans Serif", 8)

        ' Any answer other than Yes, including closing the dialog, leaves the module untouched.
        If lResultDialog = System.Windows.Forms.DialogResult.Yes Then

            ' The confirmation happens only here. frm_PSMIIPortA_7_0_ExecutePrepareForReset is
            ' Friend and queues the "5000" write to FSP010 without asking, so other callers get no
            ' prompt.
            frm_PSMIIPortA_7_0_ExecutePrepareForReset()

        End If

    End Sub
    ''' <summary>
    ''' Real reset execution function
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub frm_PSMIIPortA_7_0_ExecutePrepareForReset()

        'Access to the parameter address FSP010_ModuleCommands_Slave
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP010_ModuleCommands_Slave", "5000")


    End Sub
    ''' <summary>
    ''' Handles the ticking of the timer
    ''' </summary>
    ''' <param name="sender">Sender of the event (timer).</param>
    ''' <param name="e">Arguments of the event.</param>
    ''' <remarks></remarks>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer100ms.Tick

        ' Used only for the seven comparator label rows on the live data tab.
        Dim iIndexVariable As Integer

        ' Work starts only while the USB device is open, no flash programming is running, and no
        ' other code is filling the send buffer with parameters. If any of these fails, the tick
        ' does nothing and the skip counter is left as it is. The counter then throttles polling
        ' by buffer load. For example, at 30 percent fill the counter climbs from 0 to 30 over 30
        ' skipped ticks, and the 31st tick runs and resets it to 0. At 0 percent, every tick runs.
        If ProjectWideVariables.bFT_DeviceOpen And Not FriendGlobal_bMFUFlashProgrammingActive And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then

            'Check if the next timer execution needs to be skipped
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                'No skipping needed, reset of counting variable and proceed

                iSkipTimerExecutionCounter = 0

                ' The counter has already been reset, so a tick that fails here still uses up its
                ' turn. Polling also needs the form to be not minimized, to be the active window,
                ' and to have bit &H10000 set in the attributes of this module's
                ' FriendGlobal_strctModuleInfo entry. Tabs other than 0, 1 and 2 do nothing.
                If Not (WindowState = FormWindowState.Minimized) And (GetActiveWindow() = Me.Handle) _
                    And CBool(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And &H10000) Then

                    'Select the cyclic timer function depending on the selected tab
                    Select Case Tab_Control_Select.SelectedIndex

                        ' Live data tab: read requests are queued and labels refreshed only while
                        ' chk_EnvironmentLiveView is checked. Otherwise every value shows "---".
                        Case 0 'Tab with the live data
                            ' The seven reads are only queued here. The labels below show whatever
                            ' the FriendClass_ fields hold at this moment, since this method does
                            ' not write those fields.
                            If chk_EnvironmentLiveView.Checked = True Then

                                'AccessToThe parameter address FSP050_SupplyMonitoring
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                'AccessToThe parameter address FSP051_PotiValues
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                'AccessToThe parameter address FSP052_ComparatorValues
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                'AccessToThe parameter address FSP053_ModuleTemperatures
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                'AccessToThe parameter address FSP054_HS_ADC_Values
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP054_HS_ADC_Values", "")
                                'AccessToThe parameter address FSP001_ModuleStatus
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                                'AccessToThe parameter address FSP011_ModuleInterlocksMask_n
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP011_ModuleInterlocksMask_n", "")


                                'Decoding of FSP001: Back on the FT command, because the module info is not updated if executed in the Sub "DoEvents") 
                                Call DecodeFSP001()

                                'Print the measured values in the environment data table
                                'Measured value module Digital supply +1.2V
                                lbl_ModuleDigitalPowerPos1_2V.Text = Format$(FriendClass_dModuleDigitalPowerPos1_2V, "0.00") & "V"
                                ' "0.00" rounds to two decimals, for example 2.4987 shows as
                                ' "2.50V".
                                lbl_ModuleDigitalPowerPos2_5V.Text = Format$(FriendClass_dModuleDigitalPowerPos2_5V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos3_3V.Text = Format$(FriendClass_dModuleDigitalPowerPos3_3V, "0.00") & "V"
                                lbl_ModuleDigitalPowerPos5_0V.Text = Format$(FriendClass_dModuleDigitalPowerPos5_0V, "0.00") & "V"

                                lbl_ModuleAnalogPowerPos12_0V.Text = Format$(FriendClass_dModuleAnalogPowerPos12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = Format$(FriendClass_dModuleAnalogPowerNeg12_0V, "0.00") & "V"
                                lbl_ModuleAnalogPowerPos2_75V.Text = Format$(FriendClass_dModuleAnalogPowerPos2_75V, "0.00") & "V"

                                'Set the measured value module Digital supply +1.2V        
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos1_2V, dMaxModuleDigitalPowerPos1_2V, dMinModuleDigitalPowerPos1_2V, cColorLightCoral, cColorLightGreen)
                                ' Each supply label is colored by mod_Functions_CheckValueSetColor
                                ' against that supply's own dMin and dMax limits, choosing between
                                ' cColorLightCoral and cColorLightGreen.
                                lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos2_5V, dMaxModuleDigitalPowerPos2_5V, dMinModuleDigitalPowerPos2_5V, cColorLightCoral, cColorLightGreen)
                                lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos3_3V, dMaxModuleDigitalPowerPos3_3V, dMinModuleDigitalPowerPos3_3V, cColorLightCoral, cColorLightGreen)
                                lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleDigitalPowerPos5_0V, dMaxModuleDigitalPowerPos5_0V, dMinModuleDigitalPowerPos5_0V, cColorLightCoral, cColorLightGreen)

                                ' The analog supplies follow the same scheme with their own limit
                                ' pairs.
                                lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos2_75V, dMaxModuleAnalogPowerPos2_75V, dMinModuleAnalogPowerPos2_75V, cColorLightCoral, cColorLightGreen)
                                lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerPos12_0V, dMaxModuleAnalogPowerPos12_0V, dMinModuleAnalogPowerPos12_0V, cColorLightCoral, cColorLightGreen)
                                lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dModuleAnalogPowerNeg12_0V, dMaxModuleAnalogPowerNeg12_0V, dMinModuleAnalogPowerNeg12_0V, cColorLightCoral, cColorLightGreen)
                                ' "00" shows whole degrees with at least two digits, for example
                                ' 7.4 gives "07°C" and 45.6 gives "46°C".
                                lbl_EnvironmentTemperatureValue.Text = Format$(FriendClass_dEnvironmentTemperatureValue, "00") & "°C"
                                lbl_FPGATemperatureValue.Text = Format$(FriendClass_dFPGATemperatureValue, "00") & "°C"
                                lbl_RegulatorTemperatureValue.Text = Format$(FriendClass_dRegulatorTemperatureValue, "00") & "°C"

                                ' Temperature limits come from FriendClass_ fields, unlike the
                                ' supply limits above.
                                lbl_EnvironmentTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dEnvironmentTemperatureValue, FriendClass_dMaxEnvironmentTemperatureValue, FriendClass_dMinEnvironmentTemperatureValue, cColorLightCoral, cColorLightGreen)
                                lbl_FPGATemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dFPGATemperatureValue, FriendClass_dMaxFPGATemperatureValue, FriendClass_dMinFPGATemperatureValue, cColorLightCoral, cColorLightGreen)
                                lbl_RegulatorTemperatureValue.BackColor = mod_Functions_CheckValueSetColor(FriendClass_dRegulatorTemperatureValue, FriendClass_dMaxRegulatorTemperatureValue, FriendClass_dMinRegulatorTemperatureValue, cColorLightCoral, cColorLightGreen)

                                ' Array elements 1 to 4 are read here: 1 and 2 go to the first
                                ' ADC's two labels, 3 and 4 to the second. Element 0 is not shown.
                                lbl_HsADC1Value1.Text = Format$(FriendClass_dHS_ADC_Value(1), "0.00") & "V"
                                lbl_HsADC1Value2.Text = Format$(FriendClass_dHS_ADC_Value(2), "0.00") & "V"
                                lbl_HsADC2Value1.Text = Format$(FriendClass_dHS_ADC_Value(3), "0.00") & "V"
                                lbl_HsADC2Value2.Text = Format$(FriendClass_dHS_ADC_Value(4), "0.00") & "V"

                                ' Covers comparators 0 to 6, whose labels carry the suffixes 1 to
                                ' 7. The Controls lookup by name only searches direct children of
                                ' TabEnvironmentData. A label that is missing or nested deeper
                                ' comes back as Nothing, and setting its Text raises
                                ' NullReferenceException.
                                For iIndexVariable = 0 To 6

                                    ' Each row shows the positive and negative adjusted thresholds
                                    ' and the direct and filtered measurement, all with two
                                    ' decimals.
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).Text = Format$(FriendClass_strctComparatorModule(iIndexVariable).dPosAdjustedThresholdValue, "0.00") & "V"
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).Text = Format$(FriendClass_strctComparatorModule(iIndexVariable).dNegAdjustedThresholdValue, "0.00") & "V"
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format$(iIndexVariable + 1, "0")), Label).Text = Format$(FriendClass_strctComparatorModule(iIndexVariable).dDirectMeasuredValue, "0.00") & "V"
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format$(iIndexVariable + 1, "0")), Label).Text = Format$(FriendClass_strctComparatorModule(iIndexVariable).dFilteredMeasuredValue, "0.00") & "V"

                                    ' Comparator labels are always set green while live view is
                                    ' on. No range check is applied to them.
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightGreen
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightGreen

                                Next iIndexVariable

                            Else

                                'Measured value module Digital supply +1.2V
                                lbl_ModuleDigitalPowerPos1_2V.Text = "---"
                                ' With live view off, every supply label shows "---" on a coral
                                ' background.
                                lbl_ModuleDigitalPowerPos2_5V.Text = "---"
                                lbl_ModuleDigitalPowerPos3_3V.Text = "---"
                                lbl_ModuleDigitalPowerPos5_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos12_0V.Text = "---"
                                lbl_ModuleAnalogPowerNeg12_0V.Text = "---"
                                lbl_ModuleAnalogPowerPos2_75V.Text = "---"

                                'Set the measured value module Digital supply +1.2V        
                                lbl_ModuleDigitalPowerPos1_2V.BackColor = cColorLightCoral
                                ' Supply and temperature labels all turn coral together, so an
                                ' idle view cannot be mistaken for good readings.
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

                                ' Same seven-row name lookup as the live branch, so the same
                                ' labels must exist here.
                                For iIndexVariable = 0 To 6

                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format$(iIndexVariable + 1, "0")), Label).Text = "---"
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format$(iIndexVariable + 1, "0")), Label).Text = "---"

                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModulePosThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleNegThresholdValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleDirectValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightCoral
                                    DirectCast(TabEnvironmentData.Controls("lbl_ComparatorModuleFilterValue" & Format$(iIndexVariable + 1, "0")), Label).BackColor = cColorLightCoral

                                Next iIndexVariable

                            End If

                        ' Interlock tab: polling and list refresh depend on the live view checkbox
                        ' of InterlocklistControl, not on a checkbox of this form.
                        Case 1 'Tab with Interlock configuration

                            ' FSP051, FSP004 and FSP005 are queued before the list is filled from
                            ' the FriendClass_ interlock and comparator data.
                            If InterlocklistControl.pbchk_LiveView_Checked = True Then 'Check if live view is active

                                'AccessToThe parameter address FSP051_PotiValues
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                'AccessToThe parameter address FSP004_ModuleInterlocks
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                'AccessToThe parameter address FSP005_InterlocksEnable
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")

                                'Refresh the interlock live data in the flexgrid
                                Dim iIndex, iIndexComp As Integer

                                ' Loops over 32 interlock bits. Only bits 0 to 15 carry a
                                ' comparator value, and bits 16 to 31 match no case, so
                                ' pdInterlockComparatorMeasuredActualValue keeps whatever was set
                                ' last.
                                For iIndex = 0 To 31

                                    Select Case iIndex

                                        ' Even bits show the positive adjusted threshold of
                                        ' comparator bit/2.
                                        Case 0, 2, 4, 6, 8, 10, 12, 14

                                            ' "/" divides as floating point, and even numbers
                                            ' divide exactly, so bit 6 maps to comparator 3. Bits
                                            ' 14 and 15 reach comparator 7, so
                                            ' FriendClass_strctComparatorModule needs at least
                                            ' eight entries.
                                            iIndexComp = CInt(iIndex / 2)

                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iIndexComp).dPosAdjustedThresholdValue

                                        ' Odd bits show the negative threshold of the same
                                        ' comparator as the even bit before them.
                                        Case 1, 3, 5, 7, 9, 11, 13, 15

                                            ' Subtracting 1 first keeps the quotient whole, so bit
                                            ' 7 maps to (7 - 1) / 2 = 3, the same comparator as
                                            ' bit 6.
                                            iIndexComp = CInt((iIndex - 1) / 2)

                                            InterlocklistControl.pdInterlockComparatorMeasuredActualValue = FriendClass_strctComparatorModule(iIndexComp).dNegAdjustedThresholdValue

                                    End Select

                                    ' The pending, memorized and jumper flags are set from the
                                    ' interlock entry with the same index.
                                    InterlocklistControl.pbInterlockNotPending = FriendClass_strctInterlockData(iIndex).bInterlockNotPending
                                    InterlocklistControl.pbInterlockNotMemorized = FriendClass_strctInterlockData(iIndex).bInterlockNotMemorized
                                    InterlocklistControl.pbInterlockArmedByHWJumperActualValue = FriendClass_strctInterlockData(iIndex).bInterlockArmedByHWJumperActualValue

                                    ' All property values and the bit index must be set before
                                    ' CopyInterlockActualValuesIntoInterlockList is called for
                                    ' that bit, because the copy is driven only by these
                                    ' properties.
                                    InterlocklistControl.piInterlockBitIndex = iIndex

                                    'Display the interlock live value in the flexgrid
                                    InterlocklistControl.CopyInterlockActualValuesIntoInterlockList()

                                Next iIndex

                                ' The list is redrawn once, after all 32 bits have been copied,
                                ' rather than once per bit.
                                InterlocklistControl.RefreshInterlockList()

                            End If

                        ' Controller tab: the five controller reads depend on
                        ' chk_ControllerLiveView. The STF/PTF drawing below is updated on every
                        ' executed tick either way.
                        Case 2 'Tab with controller data

                            ' Access to the parameter address FSP079_Controller_1_Values
                            If chk_ControllerLiveView.Checked Then
                                ' All five requests are queued in sequence within one tick.
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                                ' Access to the parameter address FSP089_Controller_2_Values
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                                ' Access to the parameter address FSP139_Controller_2_Values
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP139_Controller_2_Values", "")
                                ' Access to the parameter address FSP099_Controller_3_Values
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_Controller_3_Values", "")
                                ' Access to the parameter address FSP109_Controller_4_Values
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP109_Controller_4_Values", "")
                            End If

                            ' STF or PTF check
                            If muxc_STFPTF_FiringSignalsCfg.piMuxSelectedIndex > 0 Then
                                ' Any selection above index 0 shows the PTF labels and bars and
                                ' hides the STF ones.
                                lbl_STF_Cfg.Visible = False
                                lbl_PTF_Cfg.Visible = True
                                lbl_PTF_vertBar.Visible = True
                                lbl_PTF_Node.Visible = True
                                lbl_STF_orizBar.Visible = False
                            Else
                                ' Index 0, or any lower value, shows the STF labels and the
                                ' horizontal bar and hides the PTF ones.
                                lbl_STF_Cfg.Visible = True
                                lbl_PTF_Cfg.Visible = False
                                lbl_PTF_vertBar.Visible = False
                                lbl_PTF_Node.Visible = False
                                lbl_STF_orizBar.Visible = True
                            End If

                    End Select


                End If

            Else
                'Timer execution needs to be skipped
                iSkipTimerExecutionCounter += 1

            End If

        End If

    End Sub



#End Region


End Class
End Namespace
