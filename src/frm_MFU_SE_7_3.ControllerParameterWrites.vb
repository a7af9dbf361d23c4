Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Strings

Imports ShowMessage

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_3
    Inherits System.Windows.Forms.Form

    '***************************************************************************************************
    'Start of Form declaration
    '***************************************************************************************************

    'Form constants
    '**************


#Region "ISendModuleConfiguration Implementations"


    ''' <summary>
    ''' Queues the whole controller configuration in a fixed order. It starts with FSP060 and ends
    ''' with FSP110 and FSP111 through the DAC button handler. A coefficient selector threshold
    ''' order error stops the sequence part way.
    ''' </summary>
    Private Sub SendControllerConfTabParameters()
        '**************************************************************************************************
        'Description: Writes all FSP into the module
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: Register 0x060, 0x061, 0x070, 0x080, 0x090, 0x091, 0x095, 0x97, 0x98, 0x99, 0x100, 0x101
        '            0x102, 0x103, 0x104, 0x105, 0x106, 0x110, 0x111
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                1.0
        'xx.03.2009  added FSP106_EnergyRecoverLimitation_CurrentDriveValue                             1.1.0.2
        'xx.03.2009  removed FSP060_ActualValueScale_12Uo                                              1.1.0.4
        '03.08.2009  Added subroutine body                                                             1.1.0.5
        '10.07.2012  added FSP080_SlopeLimiter_C2                                                      1.1.2.39
        'xx.08.2012  added FSP090_AdderSourceSelection, FSP091_AdderLimits and changed FSP0094         1.2.1.8
        '            FSP070+
        'xx.08.2012  changed update of FSP099_Selectable_KikP1Thresholds                               1.2.1.10
        'xx.08.2012  changed FSP110 and FSP111 in DACWriteDACConfiguartionIntoMFURAM_Click             1.2.1.2
        'xx.10.2012  changed method of sending   DACs(3) Changed. 1.3.1.13
        'xx.12.2012  changed "P1_KP" Coefficients from u to ms, changed method for writing (13 /
        '            14 Bits decimal part)                                                             1.3.1.20
        '**************************************************************************************************
        Dim strbuild_P_P2En_CompSel As String
        ' This one word collects the flag bits for FSP070, FSP090 and FSP095 in turn.
        Dim lOutputModConfiguration As Long
        Dim strMuxInverted As String

        lOutputModConfiguration = 0
        strMuxInverted = ""

        'Slope limiter setting
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)


        'Differencemultiplier 1 setting
        'Differencemultiplier 2 setting
        WriteDifferenceMultiplierSettingsIntoMFURAM_Click()

        '07.2012 added
        'MuxInverted needs conversion from onezero to 1/0 string
        lOutputModConfiguration += mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        lOutputModConfiguration += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        lOutputModConfiguration += mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        lOutputModConfiguration += mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' Payload layout: two hex digits of invert flags, then the selector hex of each mux from
        ' ActualValue2 down to SetValue1, so SetValue1 ends up rightmost. The invert flags run the
        ' other way, with SetValue1 at bit 0 and ActualValue2 at bit 3. Keep both orders in step
        ' when a mux is added.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lOutputModConfiguration, 2) & MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue & MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)

        'Controller1 limits, PI-Settings, I part disable, P2 part enable setting
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        ' Controller1 uses FSP073 to FSP078, and Controller2 below mirrors them at FSP083 to
        ' FSP088.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)

        'Slope limiter setting2
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings)

        'Controller2 limits, PI-Settings, I part disable, P2 part enable setting
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)


        'P_P2En_CompSel setting
        'generates 4 bits where the lowest 2 bits define comp and compInvert Value for Controller1
        strbuild_P_P2En_CompSel = mod_Convert_LongToHexString((PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1), 1) 'active +1 because in FSK you begin counting from 1
        ' Controller2's selector becomes the upper hex digit and Controller1's the lower. With one
        ' hex digit each, a selected index above 14 would not fit. Selected index 0 is sent as 1.
        strbuild_P_P2En_CompSel &= mod_Convert_LongToHexString((PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1), 1)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", strbuild_P_P2En_CompSel)

        'Selectable Kik P1 Source Data
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP098_Selectable_KikP1", PiControllerControl1.f_sPI_Controller_CoeffSel)

        'Check if the coefficientsSelector thresholds are bigger then the previous one
        'IF yes then write threshold else show msg, return
        If PiControllerControl1.pdCoeffSel_comp1_OnThr < PiControllerControl1.pdCoeffSel_comp2_OnThr And _
           PiControllerControl1.pdCoeffSel_comp2_OnThr < PiControllerControl1.pdCoeffSel_comp3_OnThr And _
           PiControllerControl1.pdCoeffSel_comp3_OnThr < PiControllerControl1.pdCoeffSel_comp4_OnThr Then
            'Selectable Kik P1 Input Thresholds
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP099_Selectable_KikP1Thresholds", PiControllerControl1.f_sPI_Controller_CoeffSelThrs)
        Else
            ' Exit Sub here drops everything after this point. FSP090, FSP091, FSP095, FSP100 to
            ' FSP106 and the DAC registers are not sent, but FSP060 to FSP098 above are already in
            ' the send buffer. The check is strict, so two equal thresholds also end up here.
            ShowMessage.ShowMessage.ShowMsg("Please check if |OnThr1|<|OnThr2|<|OnThr3|<|OnThr4| and write the parameters again", ShowMessage.ShowMsgImage.Error_Icon, "WRONG CoefficientsSelector thresholds", "Microsoft Sans Serif", 8)
            Exit Sub
        End If


        '07.2012 added
        'MuxInverted needs conversion from onezero to 1/0 string
        'make strMuxInverted for ICSource
        strMuxInverted = ""
        ' The word still holds the FSP070 flags at this point, so it must be zeroed before the
        ' adder invert flags are added.
        lOutputModConfiguration = 0

        lOutputModConfiguration += mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        lOutputModConfiguration += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        lOutputModConfiguration += mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput)
        lOutputModConfiguration += mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)

        ' Same layout as FSP070. Invert flags run from Adder1Summand1 at bit 0 to Adder2Summand2
        ' at bit 3, and the selectors follow from Adder2Summand2 down to Adder1Summand1.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lOutputModConfiguration, 2) & muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue & muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)

        ' Adder2 limits come before Adder1 limits, matching the high-to-low order of FSP090.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits() & mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits)

        lOutputModConfiguration = 0

        ' This line assigns rather than adds, so the FSP095 word starts afresh here. Bits 2, 4, 6
        ' and 9 are never set by this form. Four hex digits carry 16 bits, enough for the highest
        ' bit used, 12.
        lOutputModConfiguration = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive())
        lOutputModConfiguration += mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive())
        lOutputModConfiguration += mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated())
        lOutputModConfiguration += mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated())
        lOutputModConfiguration += mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive())
        lOutputModConfiguration += mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive())
        lOutputModConfiguration += mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated())
        lOutputModConfiguration += mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        lOutputModConfiguration += mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(lOutputModConfiguration, 4))

        'V5, V6 comparator limits.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)

        'Degauss limits.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)


        'FDRIVE comparator thresholds and outputs
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)
        ' FSP102 takes Controller1's static value thresholds and FSP103 takes Controller2's.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)


        'Constant Voltage
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)

        'Energy recover limit
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)

        'Write DAC configuration 
        btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()

    End Sub

    ''' <summary>
    ''' Writes the scope's TFT settings (FSP114) before its configuration (FSP116).
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        '**************************************************************************************************
        'Description: Writes all FSP into the module
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: 0x114, 0x116
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                1.0
        '03.08.2009  Added subroutine body                                                             1.1.2.5
        '16.12.2011  added sending of FSP114_Scope1_SettingsTFTControlDisplay                          1.1.2.15
        '16.12.2011  added sending of FSP116_ScopeStarcomConfiguration                                 1.1.2.15
        '**************************************************************************************************

        UserControl_MFUintScope.FSP114_WriteTFTSettings()
        UserControl_MFUintScope.FSP116_WriteConfiguration()

    End Sub

#End Region

    ''' <summary>
    ''' Takes no parameters because SendControllerConfTabParameters also calls it directly. Payload
    ''' order is "0000", then multiplier 2, then multiplier 1.
    ''' </summary>
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        '**************************************************************************************************
        'Description: Writes the difference multiplier settings into MFU RAM
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: 0x061
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created  2008                                                                          1.0
        'xx.10.2012  added DifferenceMultiplierControl2 configuration                                  1.2.1.1
        '**************************************************************************************************

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", "0000" & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
    End Sub

    ''' <summary>
    ''' Scales by 1024^2 = 1048576, giving 20 fractional bits. For example, 1.0 gives 1048576
    ''' (100000 hex) and 0.25 gives 262144. The Double result is rounded to Long on assignment, and
    ''' a factor beyond the Long range raises an OverflowException.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long
        '********************************************************************************************
        'Description: calculates function and parameter DCCT correction factor
        '
        'Parameters: DCCT_Factor - DCCT correction factor to calibrate the influence caused by external
        '                           loops consisting of only resistors.
        '
        'Returns:    DCCTCorrectionFactor - 16 bit long value
        '
        'Version History
        'Date        Changes           SW-Version
        '03.11.10    Created             1.2.41.0
        '********************************************************************************************
        CalculateDCCTCorrectionFactorForParameters = DCCT_Factor * (1024 ^ 2)
    End Function


    'start the Checksum
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        '******************************************************************************************************
        'Description: starts the checksum calculation on the Master by setting the Bit in FSP013
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: 0x013_PeripheralConfig
        '
        'Date        Changes                                                                            
        '05.08.09    Created                                                                 1.1.2.4  
        '******************************************************************************************************

        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0

        'start the checksum buildup with setting the bit at the beginning and resetting at the end
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)
        ' The flag goes True only after the FSP013 bit 7 request is queued. StopAndWrite clears it
        ' before its own FSP013 and FSP058 requests, so both control messages sit outside the span
        ' in which the flag is True.
        FriendGlobal_bBuildChecksum = True
    End Sub

    'stops the checksum
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        '******************************************************************************************************
        'Description: stop checksum calculation on the Master and write checksum to FSP058
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: FSP013_PeripheralConfig, FSP058_ParameterChecksumValue
        '
        'Date        Changes                                                                            
        '05.08.09    Created                                                                 1.1.2.4  
        '******************************************************************************************************

        FriendGlobal_bBuildChecksum = False
        'set the bit again that signals the end,then write the value to FSP058_ParameterChecksumValue
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)

        'FSP058 contains the value
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))

    End Sub

    ''' <summary>
    ''' Runs at the end of SendControllerConfTabParameters as well as from its own button.
    ''' </summary>
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        '**************************************************************************************************
        'Description: Writes the DAC 
        'When button was clicked, Get MFU Setting values for DAC Configuration and 
        'then convert values and write to VALUE_IN variable (DAC-1-2-3-4) so it 
        'writes into FSP.
        'Parameters: 
        'Returns:    -
        '
        'Processing: (DAC1) VALUE_IN 30002200
        '            (DAC2) VALUE_IN 30002204
        '            (DAC3) VALUE_IN 30002208
        '            (DAC4) VALUE_IN 3000220C
        '
        'Date        Changes                                                                         SW-Version
        '08.03.09    Created                                                                        1.1.0.2
        '04.08.2009  Changed Readback sequence.                                                        1.1.2.4
        '05.08.2009  Added subroutine body                                                             1.1.2.5
        '24.08.2012  changed Write and Readback of DacGain                                             1.2.1.2
        '22.10.2012  changed method of sending   DACs                                                  1.3.6.0
        '******************************************************************************************************
        Dim Buf As Long
        'DAC Configuration Read
        'VALUE_IN Message 30002210 byte swapped 10222030 

        ' Source selection DAC1 - DAC4 
        Buf = 0
        ' DAC1's invert flag goes to bit 0 and DAC4's to bit 3, while the selectors in the payload
        ' run from DAC4 down to DAC1.
        Buf = Buf + mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        Buf = Buf + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        Buf = Buf + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        Buf = Buf + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(Buf, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        ' FSP111 holds four gain/offset pairs, DAC4 first and DAC1 last, with the gain before the
        ' offset in each pair. Gain is scaled by 4194304 (2^22) into six hex digits. So 1.0 gives
        ' 400000 hex, and the 1.9 maximum gives 7969177.6, rounded to 7969178 (79999A hex) on
        ' conversion to Long. Six hex digits hold at most 16777215, a gain just under 4.0. The
        ' offset uses the same conversion arguments as the set values FSP030 to FSP033.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP111_DACGain_Offset", mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) & mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        '**************************************************************************************************
        'Description: Common code for all DAC Gain control
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: -
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                5.04
        '03.08.2009  Added subroutine body, changed value name to DAC xy Gain                         1.1.2.5
        '21.09.2012  changed check values to maxDACGainzValue = 1.9                                    1.2.1.6
        '**************************************************************************************************
        Dim tbo_SenderTextBox As TextBox
        Dim strValueName As String

        tbo_SenderTextBox = sender

        'Extract the value name from the textbox name. Jump over the first 4 characters
        strValueName = Strings.Right(tbo_SenderTextBox.Name, Len(tbo_SenderTextBox.Name) - 4)

        'Check the entered value
        If bFormCompletelyLoaded Then
            ' The accepted gain range is 0 to 1.9, shown with four decimals. This keeps the
            ' 2^22-scaled FSP111 gain within its six hex digits.
            tbo_SenderTextBox.Text = mod_Strings_CheckAndFormatValue(tbo_SenderTextBox.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & strValueName & " value must not", "", "0.0000", "DAC " & strValueName, False)
        End If
    End Sub

    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        '**************************************************************************************************
        'Description: Common code for all DAC Offset control
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: -
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                5.04
        '03.08.2009  Added subroutine body, changed value name to DAC xy Offset                         1.1.2.5
        '**************************************************************************************************
        Dim tbo_SenderTextBox As TextBox
        Dim strValueName As String

        tbo_SenderTextBox = sender

        'Extract the value name from the textbox name. Jump over the first 4 characters
        strValueName = Strings.Right(tbo_SenderTextBox.Name, Len(tbo_SenderTextBox.Name) - 4)

        'Check the entered value
        If bFormCompletelyLoaded Then
            ' The accepted offset range is -10 to +10, shown with four decimals.
            tbo_SenderTextBox.Text = mod_Strings_CheckAndFormatValue(tbo_SenderTextBox.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & strValueName & " value must not", "", "0.0000", "DAC " & strValueName, False)
        End If
    End Sub

    Private Sub ControllerSendSetValueA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        '**************************************************************************************************
        'Description: Writes the SetValueA
        'Sends the Setvalue algorithm to MFU module.
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: 0x030
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                5.04
        '01.03.09    Added subroutine body.                                                         1.1.0.2
        '**************************************************************************************************

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub ControllerSendSetValueB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        '**************************************************************************************************
        'Description: Writes the SetValueB
        'Sends the Setvalue algorithm to MFU module.
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: 0x031
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                5.04
        '01.03.09    Added subroutine body.                                                         1.1.0.2
        '******************************************************************************************************

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub ControllerSendSetValueC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click
        '**************************************************************************************************
        'Description: Writes the SetValueC
        'Sends the Setvalue algorithm to MFU module.
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: 0x032
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                5.04
        '01.03.09    Added subroutine body.                                                         1.1.0.2
        '**************************************************************************************************

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub ControllerSendSetValueD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click
        '**************************************************************************************************
        'Description: Writes the SetValueD
        'Sends the Setvalue algorithm to MFU module.
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: 0x033
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                5.04
        '01.03.09    Added subroutine body.                                                         1.1.0.2
        '**************************************************************************************************

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    Private Sub ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueD.Leave, tbo_ControllerSetValueC.Leave, tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave
        '**************************************************************************************************
        'Description: Common code for controller set value control
        '
        'Parameters: -
        'Returns:    -
        '
        'Processing: -
        '
        'Date        Changes                                                                         SW-Version
        '08.12.08    Created                                                                                5.04
        '01.03.09    Added subroutine body.                                                         1.1.0.2
        '08.07.09    Modify (:SE-I-Master-62)changed tbo_SenderTextBox.text from 1.1 to 11   
        '**************************************************************************************************
        Dim tbo_SenderTextBox As TextBox
        Dim strValueNameTemp1 As String

        tbo_SenderTextBox = sender

        'Extract the value name from the textbox name. Jump over the first 4 characters
        strValueNameTemp1 = Strings.Right(tbo_SenderTextBox.Name, Len(tbo_SenderTextBox.Name) - 4)

        'Check the entered value
        If bFormCompletelyLoaded Then
            ' The accepted range is -11 to +11 V, shown with two decimals. The same 11 and -11
            ' bounds are passed to the conversion in the SendSetValue handlers.
            tbo_SenderTextBox.Text = mod_Strings_CheckAndFormatValue(tbo_SenderTextBox.Text, 11, -11, "The set value must not", "V", "0.00", strValueNameTemp1, False)
        End If
    End Sub


    ''' <summary>
    ''' Builds six hex digits per occupied slot: info slot and module slot take one digit each, then
    ''' module class and subclass take two each. For example, info slot 11, module slot 2, class 5,
    ''' subclass 1 gives "B20501". Slots whose module type number is 0 are skipped, so with no
    ''' modules the result is an empty string.
    ''' </summary>
    Private Function CalcHWConfigVerification() As String
        'this Function cout over the module infos ModuleType and retures the String with all the values concatinated
        Dim strHWVerfication As String       '-> Contains the total string of the ModuleClass configuration over the module infos(eg.: "0521376310070311330502013103040101")
        ' Values 1 to 11 fit in one hex digit, 11 becoming B.
        Dim iInfoSlot As Short  '-> Information-Slots id(1...11)
        Dim iModuleSlot As Short '-> Modul - slot id(1...8)

        strHWVerfication = ""

        'loop over the Module-Info array and generate the HW configuration string (include in the building only existing modules!!!!)
        For iInfoSlot = 1 To 11
            For iModuleSlot = 1 To 8
                If FriendGlobal_strctModuleInfo(iInfoSlot, iModuleSlot).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                    strHWVerfication += mod_Convert_LongToHexString(iInfoSlot, 1) & mod_Convert_LongToHexString(iModuleSlot, 1) & mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iInfoSlot, iModuleSlot).MinRequirementsForPCA.iModuleClass, 2) & mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iInfoSlot, iModuleSlot).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next iModuleSlot
        Next iInfoSlot

        CalcHWConfigVerification = strHWVerfication
    End Function

    Private Sub TabRemoteContol_SelectIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        ' Requests FSP013 each time the Remote Control tab becomes the selected page, matched by
        ' page name.
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then
            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")
        End If
    End Sub

    ''' <summary>
    ''' List position is the entry index, with "Disabled" at index 0. DataLogger_RecordData picks
    ''' registers from substrings of the channel name, so renaming an entry can change which
    ''' registers get read.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstDataLoggerEntrys As List(Of String)

        lstDataLoggerEntrys = New List(Of String)

        lstDataLoggerEntrys.Clear()

        lstDataLoggerEntrys.Add("Disabled")
        'FSP050_SupplyMonitoring
        lstDataLoggerEntrys.Add("Temperature environment")
        lstDataLoggerEntrys.Add("Temperature DCDC conv.")
        lstDataLoggerEntrys.Add("Temperature regulator")
        lstDataLoggerEntrys.Add("+1,2V supply")
        lstDataLoggerEntrys.Add("+2,5V supply")
        lstDataLoggerEntrys.Add("+3,3V supply")
        lstDataLoggerEntrys.Add("+5,0V supply")
        lstDataLoggerEntrys.Add("+12,0V supply")
        lstDataLoggerEntrys.Add("-12,0V supply")
        lstDataLoggerEntrys.Add("PAD1 supply")
        lstDataLoggerEntrys.Add("PAD2 supply")
        'FSP053_ModuleTemperatures
        lstDataLoggerEntrys.Add("ActualValue A")
        ' The trailing spaces in "ActualValue B " and "Controller1 ActualValue " are part of the
        ' entry text.
        lstDataLoggerEntrys.Add("ActualValue B ")
        'FSP06 ActualValueCalculationScales
        lstDataLoggerEntrys.Add("Controller1 SetValue")
        lstDataLoggerEntrys.Add("Controller1 ActualValue ")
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
        lstDataLoggerEntrys.Add("AdderSumOut")
        UserControl_DataLogger.plstDataLoggerEntrys = lstDataLoggerEntrys

    End Sub

    ''' <summary>
    ''' For each of channels 1 to 20 that is in use by this form, queues the read requests for the
    ''' channel's group. Channels are not merged, so two channels from the same group queue the same
    ''' reads twice.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)
        '**************************************************************************************************
        'Description: 
        'captures the data for the datalogger
        '
        'Parameters: 
        '
        'Returns:    -
        '
        'Date        Changes                                                                         SW-Version
        '14.03.2012  Created                                                                        1.1.2.22
        '
        '**************************************************************************************************
        Dim iChannelCounter As Integer

        'Send capture data request only if the DataLoggerCapturesData enabled
        If ProjectWideVariables.bDataLoggerCapturesData = True Then

            'Loop over 20 channels
            For iChannelCounter = 1 To 20
                ' Form ownership is matched by substring: the stored form name only has to occur
                ' within this form's Name.
                If FriendGlobal_strctDataLogger(iChannelCounter).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iChannelCounter).sDLChannelInUseByThisForm) Then

                    ' The first keyword that matches decides the group, so the order of these
                    ' branches matters for names containing more than one keyword.
                    If InStr(FriendGlobal_strctDataLogger(iChannelCounter).sDLCurrentChannelName, "supply") > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iChannelCounter).sDLCurrentChannelName, "Temperature") > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iChannelCounter).sDLCurrentChannelName, "ActualValue") > 0 And InStr(FriendGlobal_strctDataLogger(iChannelCounter).sDLCurrentChannelName, "Controller") = 0 Then
                        'FSP20_ActualValueA
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")
                        'FSP21_ActualValueB
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iChannelCounter).sDLCurrentChannelName, "Controller1") > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")
                        '"FSP076_Controller1_SetValueDeviation"
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        ' FSP092 is read from both controller branches.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iChannelCounter).sDLCurrentChannelName, "Controller2") > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")
                        '"FSP086_Controller2_SetValueDeviation"
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                    End If
                End If
            Next
        End If
    End Sub


End Class
End Namespace
