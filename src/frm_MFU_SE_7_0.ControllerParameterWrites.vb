' Queues the controller, DAC and internal-scope configuration of this form as named "WR" parameter
' writes through mod_Events_WriteIntoUSBSendBuffer, with hex payloads built from the user
' controls' properties and text boxes. SendControllerConfTabParameters is the bulk path: it sends
' its writes in a fixed order and reuses the same helpers that the single-purpose button handlers
' call. Start_ and StopAndWrite_BuildChecksumOverAllWRParameterData share
' FriendGlobal_bBuildChecksum and FriendGlobal_lBuildChecksumOverAllWRParameterData and must be
' called as a pair around the writes they cover. Leave handlers reformat and range-check text
' boxes once the form has loaded. The expert-mode check greys out or enables parts of the diagram.
' The data-logger methods build the channel-name list and turn the chosen channels into "RD" read
' requests.
Imports ACU_Controls
Imports System.Math
Imports ShowMsg

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Sends the slope limiter first and the DAC configuration last, with the difference
    ''' multiplier, input multiplexers, both PI controllers, adder and comparator parameters in
    ''' between. It calls WriteDifferenceMultiplierSettingsIntoMFURAM_Click and
    ''' btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click directly, so those writes carry the same
    ''' payloads as their buttons.
    ''' </summary>
    Private Sub SendControllerConfTabParameters()
        ' Reused for three separate flag words (controller multiplexer, adder multiplexer,
        ' comparator control). Each word starts again from a plain assignment, so no bits carry
        ' over from one word to the next.
        Dim lValue As Long

        Dim sTemp As String

        lValue = 0

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)
        WriteDifferenceMultiplierSettingsIntoMFURAM_Click()

        ' Each GenerateBitValue call gets a position and one multiplexer's inverted-output flag,
        ' and the results are summed. Positions 0 to 3 map to controller 1 set, controller 1
        ' actual, controller 2 set and controller 2 actual.
        lValue = mod_Functions.mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' The payload is the two-digit flag word followed by the four multiplexer indices in the
        ' reverse of the bit order: actual 2, set 2, actual 1, set 1. Any multiplexer added here
        ' must be placed consistently in both orders.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", mod_Convert.mod_Convert_LongToHexString(lValue, 2) & _
                                                                                                                MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                                MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)

        ' Controller 1 goes to FSP073/074/075/078 and controller 2 to FSP083/084/085/088. Each
        ' pair takes the same four strings from its own PiControllerControl, and the parameter
        ' numbers differ by ten.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)

        ' The +1 turns the zero-based index into the sent digit: the first list entry (index 0) is
        ' sent as 1, and no selection (index -1) is sent as 0. Controller 2's digit is placed
        ' first in sTemp.
        sTemp = mod_Convert.mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)

        'The first hex character configures the values for the second controller 
        sTemp = sTemp & mod_Convert.mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", sTemp)

        'Sources for the adder
        lValue = mod_Functions.mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Same scheme as the controller multiplexers: positions 0 and 1 are adder 1's summands,
        ' and positions 2 and 3 are adder 2's.
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)
        ' Indices again follow in reverse of the bit positions, starting with adder 2 summand 2
        ' and ending with adder 1 summand 1.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", mod_Convert.mod_Convert_LongToHexString(lValue, 2) & _
                                                                                                  muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                  muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue & _
                                                                                                  muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                  muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)
        'Adder limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits & mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits)

        'Comparator settings
        lValue = mod_Functions.mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        ' Positions in the comparator word: 0 and 1 for controller 1, 3 for V5V6, 5 for degauss, 7
        ' and 8 for controller 2, 10 for ERL, and 11 and 12 for the static-value outputs.
        ' Positions 2, 4, 6 and 9 are not passed, so they add nothing to lValue.
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)

        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)

        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        lValue = lValue + mod_Functions.mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        ' Four hex digits are requested because the highest position used, 12, lies beyond what
        ' two digits can hold.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert.mod_Convert_LongToHexString(lValue, 4))

        ' The limits of the V5V6 and degauss comparators are sent whether or not their activation
        ' flags in the word above are set.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)

        ' The static-value thresholds of controller 1 and controller 2 go to FSP102 and FSP103
        ' respectively, even though both parameter names read the same.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)

        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)
        ' The level detector's limits are written even when expert mode is off; setting Enabled to
        ' False in ControllerConfig_ExpertModeCheck does not stop this read of its property.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP108_Current_Compartor_Configword", LevelDetectorControl.f_sFSPxxx_ComparatorLimits)

        'DAC PWM - configuration
        btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()
    End Sub

    ''' <summary>
    ''' Asks the scope user control to write its TFT settings first and then its configuration.
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        UserControl_MFUintScope.FSP114_WriteTFTSettings()
        UserControl_MFUintScope.FSP116_WriteConfiguration()
    End Sub

    ''' <summary>
    ''' Runs from its button's Click event and is also called directly from
    ''' SendControllerConfTabParameters; the empty parameter list is accepted for the Click handler.
    ''' The multiplier strings are joined in the order 3, 2, 1.
    ''' </summary>
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", DifferenceMultiplierControl3.f_sMultiplierAsHexValue & _
                                                          DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
    End Sub

    ''' <summary>
    ''' Scales the factor by 2^20 = 1048576 and rounds with CLng: 1.5 gives 1572864 and 0.25 gives
    ''' 262144. A product of exactly 0.5 rounds to even, giving 0. A product outside the range of
    ''' Long throws OverflowException.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long
        Return CLng(DCCT_Factor * 2 ^ 20)
    End Function

    ''' <summary>
    ''' Resets the accumulator, passes False for position 7 of FSP013_PeripheralConfig, and only
    ''' then raises the flag. The FSP013 change is therefore made while the flag is still False.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0
        mod_General.mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)
        FriendGlobal_bBuildChecksum = True
    End Sub

    ''' <summary>
    ''' Works in the reverse order of Start_: the flag is lowered before position 7 is set back to
    ''' True, and the checksum write follows. The accumulator is reset only in Start_, so calling
    ''' this twice without a Start_ in between sends the same sum again.
    ''' </summary>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        FriendGlobal_bBuildChecksum = False
        mod_General.mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)
        ' The accumulated sum is sent as six hex digits.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert.mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
    End Sub

    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        Dim lBitValues As Long

        ' Positions 0 to 3 carry the inverted-output flags of DAC multiplexers 1 to 4.
        lBitValues = mod_Functions.mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lBitValues = lBitValues + mod_Functions.mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lBitValues = lBitValues + mod_Functions.mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lBitValues = lBitValues + mod_Functions.mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' As with the other multiplexer words, the indices follow the flag digits in reverse
        ' order, DAC4 down to DAC1.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert.mod_Convert_LongToHexString(lBitValues, 2) & _
                                                                                                  Me.MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                                                                                  Me.MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                                                                                  Me.MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                                                                                  Me.MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        ' For each channel, from 4 down to 1, the gain is multiplied by 4194304 and rounded by
        ' CLng: 1.0 gives 4194304 and 0.25 gives 1048576. The offset then goes through
        ' DoubleToHexString with the same arguments as the set values. Six hex digits hold at most
        ' 16777215, so a gain of 4.0 (16777216) is the first value that does not fit.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP111_DACGain_Offset", mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 1024 * 1024 * 4), 6) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(Me.tbo_DACOffset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                       mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 1024 * 1024 * 4), 6) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(Me.tbo_DACOffset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                       mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 1024 * 1024 * 4), 6) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(Me.tbo_DACOffset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & _
                                                                                       mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 1024 * 1024 * 4), 6) & mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(Me.tbo_DACOffset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))
        '1024*1024*4 = 4194304
    End Sub

    ''' <summary>
    ''' Shared by the four gain boxes. Once the form has loaded, the text is replaced by the checked
    ''' and formatted value ("0.0000") within cdMinDACGainValue to cdMaxDACGainValue, and sName
    ''' names the box in the message.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        Dim txtDACGain As TextBox
        Dim sName As String

        txtDACGain = sender
        ' Drops the first four characters of the control name: "tbo_DACGain_3" becomes
        ' "DACGain_3".
        sName = Microsoft.VisualBasic.Right(txtDACGain.Name, Len(txtDACGain.Name) - 4)

        ' Skips the check while the form is still loading, so values filled in during load are not
        ' reformatted or reported.
        If bFormCompletelyLoaded Then
            txtDACGain.Text = mod_Strings.mod_Strings_CheckAndFormatValue(txtDACGain.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
        End If
    End Sub

    ''' <summary>
    ''' Same as the gain handler, but uses the offset limits cdMinDACOffsetValue and
    ''' cdMaxDACOffsetValue.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        Dim txtDACOffset As TextBox
        Dim sName As String

        txtDACOffset = sender
        sName = Microsoft.VisualBasic.Right(txtDACOffset.Name, Len(txtDACOffset.Name) - 4)

        If bFormCompletelyLoaded Then
            txtDACOffset.Text = mod_Strings.mod_Strings_CheckAndFormatValue(txtDACOffset.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
        End If
    End Sub

    ''' <summary>
    ''' Sends the text as it stands when clicked; the range check and formatting to ±11 V happen
    ''' only in ControllerSetValueX_Leave. Buttons B to D follow the same pattern for FSP031 to
    ''' FSP033.
    ''' </summary>
    Private Sub ControllerSendSetValueA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP032_SetValue_C", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP033_SetValue_D", mod_Convert.mod_Convert_DoubleToHexString(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Limits the four set-value boxes to -11 to 11 with unit "V" and format "0.00". For example,
    ''' "tbo_ControllerSetValueA" is reported as "ControllerSetValueA".
    ''' </summary>
    Private Sub ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueD.Leave, tbo_ControllerSetValueC.Leave, tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave
        Dim txtSetValue As TextBox
        Dim sName As String

        txtSetValue = sender
        sName = Microsoft.VisualBasic.Right(txtSetValue.Name, Len(txtSetValue.Name) - 4)

        If bFormCompletelyLoaded Then
            txtSetValue.Text = mod_Strings.mod_Strings_CheckAndFormatValue(txtSetValue.Text, 11.0#, -11.0#, "The set value must not", "V", "0.00", sName, False)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to ControllerConfig_ExpertModeCheck, so the same state can be applied without a
    ''' checkbox event.
    ''' </summary>
    Private Sub chb_ControllerConfig_ExpertMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chb_ControllerConfig_ExpertMode.CheckedChanged
        ControllerConfig_ExpertModeCheck()
    End Sub

    ''' <summary>
    ''' Both branches touch the same labels with the same property; _2, _4 and _10 change ForeColor
    ''' while the others change BackColor. Keep the branches matched when adding or removing a
    ''' label.
    ''' </summary>
    Private Sub ControllerConfig_ExpertModeCheck()
        If chb_ControllerConfig_ExpertMode.Checked Then
            lbl_CurrentLevelDetectorOutput_1.BackColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_2.ForeColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_3.BackColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_4.ForeColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_8.BackColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_9.BackColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_10.ForeColor = System.Drawing.Color.Black
            lbl_SwitchInput2_1.BackColor = System.Drawing.Color.Black
            lbl_SwitchInput2_2.BackColor = System.Drawing.Color.Black
            Me.LevelDetectorControl.Enabled = True
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = System.Drawing.Color.Black
            Me.DifferenceMultiplierControl3.Enabled = True
            Me.LevelDetectorControl.Enabled = True
            Me.Label64.BackColor = System.Drawing.Color.Black
            Me.Label65.BackColor = System.Drawing.Color.Black
            Me.Label121.BackColor = System.Drawing.Color.Black
            Me.Label128.BackColor = System.Drawing.Color.Black
            Me.Label138.BackColor = System.Drawing.Color.Black
            Me.Label139.BackColor = System.Drawing.Color.Black
            Me.Label140.BackColor = System.Drawing.Color.Black
            Me.lbl_Controller1ActualValue.Enabled = True
            Me.lbl_Controller2ActualValue.Enabled = True
        Else
            ' Besides greying out, this branch turns off live view on DifferenceMultiplierControl3
            ' and on the level detector, deactivates and collapses the level detector, and swaps
            ' the switch image. The checked branch re-enables the controls but does not restore
            ' those flags or the image.
            lbl_CurrentLevelDetectorOutput_1.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_2.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_3.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_4.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_8.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_9.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_10.ForeColor = System.Drawing.Color.DarkGray
            lbl_SwitchInput2_1.BackColor = System.Drawing.Color.DarkGray
            lbl_SwitchInput2_2.BackColor = System.Drawing.Color.DarkGray
            Me.LevelDetectorControl.Enabled = False
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = System.Drawing.Color.DarkGray
            Me.DifferenceMultiplierControl3.Enabled = False
            Me.DifferenceMultiplierControl3.pbLiveViewEnabled = False
            ' Called after pbLiveViewEnabled is changed so that the expand logic runs with the new
            ' value; the level detector call at the next DoWork follows the same order.
            Me.DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
            Me.LevelDetectorControl.pbLevelDetectorActivated = False
            Me.LevelDetectorControl.pbchk_ExpandControl = False
            Me.LevelDetectorControl.pbLiveViewEnabled = False
            Me.LevelDetectorControl.chk_ExpandControl_DoWork()
            Me.LevelDetectorControl.Enabled = False
            ' Shows the right-active switch picture for the adder's second summand.
            lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25
            Me.Label64.BackColor = System.Drawing.Color.DarkGray
            Me.Label65.BackColor = System.Drawing.Color.DarkGray
            Me.Label121.BackColor = System.Drawing.Color.DarkGray
            Me.Label128.BackColor = System.Drawing.Color.DarkGray
            Me.Label138.BackColor = System.Drawing.Color.DarkGray
            Me.Label139.BackColor = System.Drawing.Color.DarkGray
            Me.Label140.BackColor = System.Drawing.Color.DarkGray
            Me.lbl_Controller1ActualValue.Enabled = False
            Me.lbl_Controller2ActualValue.Enabled = False
        End If
    End Sub

    'Testfunktion Hardwarestand in Formularelemente (PC_Formulare)
    Private Function CalcHWConfigVerification() As String
        ' Builds 6 hex characters for each slot whose PCA module type number is not 0: one for the USI
        ' (1-11, up to "B"), one for the module (1-8), two for class and two for subclass. Slots are
        ' taken USI first, then module. For example, USI 10, module 3, class 5, subclass 18 gives
        ' "A30512". If no slot is populated, the result is an empty string.
        Dim sResult As String = ""

        ' Short counters; 11 and 8 are the bounds of the FriendGlobal_strctModuleInfo loops.
        Dim iUSINr As Short
        Dim iModuleNr As Short

        For iUSINr = 1 To 11
            For iModuleNr = 1 To 8

                ' Continue For here continues the inner iModuleNr loop, so only this module slot
                ' is skipped, not the rest of the USI.
                If FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = 0 Then Continue For

                sResult = sResult & mod_Convert.mod_Convert_LongToHexString(iUSINr, 1) & mod_Convert.mod_Convert_LongToHexString(iModuleNr, 1) & _
                    mod_Convert.mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleClass, 2) & _
                    mod_Convert.mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleSubClass, 2)
            Next

        Next

        CalcHWConfigVerification = sResult

    End Function

    ''' <summary>
    ''' Each time the remote-control tab becomes the selected tab, an "RD" request for
    ''' FSP013_PeripheralConfig is queued with an empty payload.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(sender As Object, e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")
        End If
    End Sub

    ''' <summary>
    ''' Builds the data-logger channel list, with "Disabled" at index 0 and the others following in
    ''' the order added. The texts are also used for selection: DataLogger_RecordData picks its
    ''' reads by substrings such as "supply", "Temperature", "ActualValue", "Controller1" and
    ''' "Controller2", so renaming an entry can change which parameters are read.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim dlc As New List(Of String)

        dlc.Clear()
        dlc.Add("Disabled")


        'UI_Converter
        dlc.Add("Temperature environment")
        dlc.Add("Temperature DCDC conv.")
        dlc.Add("Temperature regulator")

        'Spannungsversorgung
        dlc.Add("+1,2V supply")
        dlc.Add("+2,5V supply")
        dlc.Add("+3,3V supply")
        dlc.Add("+5,0V supply")
        dlc.Add("+12,0V supply")
        dlc.Add("-12,0V supply")
        dlc.Add("PAD1 supply")
        dlc.Add("PAD2 supply")

        dlc.Add("ActualValue A")
        ' The trailing space is part of the entry text; the InStr substring tests in
        ' DataLogger_RecordData still match it.
        dlc.Add("ActualValue B ")

        dlc.Add("Controller1 SetValue")
        dlc.Add("Controller1 ActualValue ")
        dlc.Add("Controller1 SetValueDeviation")

        dlc.Add("Controller1 P_Output")
        dlc.Add("Controller1 I_Output")
        dlc.Add("Controller1 PI_Output")

        dlc.Add("Controller2 SetValue")
        dlc.Add("Controller2 ActualValue")
        dlc.Add("Controller2 SetValueDeviation")

        dlc.Add("Controller2 P_Output")
        dlc.Add("Controller2 I_Output")
        dlc.Add("Controller2 PI_Output")

        ' This text contains none of the substrings DataLogger_RecordData tests, so selecting it
        ' leads to no read by itself; FSP092 is requested from the Controller1 and Controller2
        ' branches.
        dlc.Add("AdderSumOut") 'FSP092_AdderSumOut

        ' The whole list is handed to the data-logger control in one assignment.
        UserControl_DataLogger.plstDataLoggerEntrys = dlc
    End Sub

    ''' <summary>
    ''' Queues "RD" requests for each logger channel that is in use and owned by this form, choosing
    ''' the parameters from the channel's name.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As Object, e As System.EventArgs)
        Dim dlIdx As Integer

        ' Nothing is requested unless the logger is currently capturing.
        If ProjectWideVariables.bDataLoggerCapturesData = False Then Exit Sub

        ' Channels 1 to 20 are checked one by one, so two channels in the same category queue the
        ' same reads twice.
        For dlIdx = 1 To 20

            ' A channel counts as this form's when its owner text appears within Me.Name. And
            ' evaluates both operands, even when the first is already False.
            If FriendGlobal_strctDataLogger(dlIdx).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(dlIdx).sDLChannelInUseByThisForm) Then

                ' The first matching branch wins. A name that contains both "ActualValue" and
                ' "Controller1" skips the ActualValue branch and takes the Controller1 one. The comparison follows the file's
                ' Option Compare setting.
                If InStr(FriendGlobal_strctDataLogger(dlIdx).sDLCurrentChannelName, "supply") > 0 Then
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")

                ElseIf InStr(FriendGlobal_strctDataLogger(dlIdx).sDLCurrentChannelName, "Temperature") > 0 Then
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")

                ElseIf InStr(FriendGlobal_strctDataLogger(dlIdx).sDLCurrentChannelName, "ActualValue") > 0 And InStr(FriendGlobal_strctDataLogger(dlIdx).sDLCurrentChannelName, "Controller") = 0 Then

                    ' Actual values A and B are both requested whichever of the two the channel
                    ' names.
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")

                ElseIf InStr(FriendGlobal_strctDataLogger(dlIdx).sDLCurrentChannelName, "Controller1") > 0 Then

                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                ElseIf InStr(FriendGlobal_strctDataLogger(dlIdx).sDLCurrentChannelName, "Controller2") > 0 Then

                    ' The Controller2 branch reads FSP081, FSP082, FSP087 and FSP086, plus the
                    ' adder sum shared with the Controller1 branch.
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                    mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                End If
            End If
        Next
    End Sub

End Class
End Namespace
