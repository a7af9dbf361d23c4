' Builds the hex-string payloads for this form's controller, DAC, set-value and comparator
' parameters, and queues each one as a "WR" request through mod_Events_WriteIntoUSBSendBuffer,
' keyed by an FSP register name. SendControllerConfTabParameters sends the whole controller tab in
' one pass. It reuses the difference-multiplier and DAC button handlers, so those registers go out
' both on their own and as part of the bulk send. Start_BuildChecksumOverAllWRParameterData and
' StopAndWrite_BuildChecksumOverAllWRParameterData share FriendGlobal_bBuildChecksum and
' FriendGlobal_lBuildChecksumOverAllWRParameterData and are called in that order around a run of
' writes: start zeroes the value and raises the flag, stop lowers it and sends the value as
' FSP058. Leave handlers reformat the text boxes these writes read, an expert-mode toggle enables
' or collapses optional blocks, and the data-logger routines queue "RD" requests for channels this
' form owns.
Imports System
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Microsoft.Win32.SafeHandles
Imports System.Data.SqlClient

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Sends the controller-tab registers in a fixed sequence: slope limiter 1, the difference
    ''' multipliers, the input multiplexer, controller 1 and 2 limits, settings and comparator
    ''' thresholds, the adder, the comparator control word and comparator limits, and finally the
    ''' DAC block through its button handler.
    ''' </summary>
    Private Sub SendControllerConfTabParameters()
        'FSP060_SlopeLimiter_C1
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)
        'FSP061_DifferenceCalculatorMultiplier 
        WriteDifferenceMultiplierSettingsIntoMFURAM_Click()
        'FSP070_Controller_InputSourceSelectionMultiplexer (Bit 0 = Controller1 setvalue, Bit 1 = Controller1 actualvalue ,Bit2 = Controller2 setvalue , Bit3 = Controller2 actualvalue)
        Dim lMuxConfigurationBitmap As Long = 0
        ' Each mux's inverted-output flag becomes one bit of the bitmap, bits 0 to 3 as listed in
        ' the register comment above. Summing acts as an OR only while each call sets a distinct
        ' bit. For example, with only controller 1 and controller 2 set values inverted, bits 0
        ' and 2 give 5.
        lMuxConfigurationBitmap = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' The payload is the bitmap with width 2, followed by the four selected mux indices in
        ' reverse order (controller 2 actual value first, controller 1 set value last), so the
        ' field for bit 0 ends up rightmost. Keep this order, since swapping pieces changes which
        ' input each field configures.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP070_Controller_InputSourceSelectionMultiplexer", _
                        mod_Convert.mod_Convert_LongToHexString(lMuxConfigurationBitmap, 2) & _
                        MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & _
                        MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue & _
                        MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & _
                        MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)
        'FSP073_Controller1_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits())
        'FSP074_Controller1_Configuration
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        'FSP075_Controller1_I_Part_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)
        'FSP078_Controller1_P2_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)
        'FSP080_SlopeLimiter_C2
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings())
        'FSP083_Controller2_Limits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits())
        'FSP084_Controller2_Configuration
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        'FSP085_Controller2_I_Part_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)
        'FSP088_Controller2_P2_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)
        'FSP097_SelValue2CompP2Comp
        Dim sSelValue2CompP2Comp As String = ""
        ' One hex digit per controller, controller 2 first, each being the combo's selected index
        ' plus one. For example, controller 2 index 0 and controller 1 index 2 give "1" and "3",
        ' sent as "13".
        sSelValue2CompP2Comp = mod_Convert.mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        sSelValue2CompP2Comp &= mod_Convert.mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP097_SelValue2CompP2Comp", sSelValue2CompP2Comp)
        'FSP090_AdderSourceSelectionMultiplexer
        lMuxConfigurationBitmap = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)
        ' The line above assigns instead of adding, which discards the FSP070 bitmap before the
        ' adder mux flags are summed. The payload then follows the same layout as FSP070, with
        ' adder 2 summand 2 first and adder 1 summand 1 last.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP090_AdderSourceSelectionMultiplexer", _
                        mod_Convert.mod_Convert_LongToHexString(lMuxConfigurationBitmap, 2) & _
                        muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & _
                        muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue & _
                        muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & _
                        muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)
        'FSP091_AdderLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits() & mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits())
        'FSP095_ComparatorControl
        lMuxConfigurationBitmap = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        ' The line above again restarts the bitmap, here for the comparator control word. Bits 2,
        ' 4, 6 and 9 are never set by this method and go out as zero.
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        ' With all nine flags set the word is 1+2+8+32+128+256+1024+2048+4096 = 7595, hex 1DAB,
        ' which fits the width of 4 used here.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP095_ComparatorControl", mod_Convert.mod_Convert_LongToHexString(lMuxConfigurationBitmap, 4))
        'FSP100_V5_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits())
        'FSP101_Degauss_Comparator
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits())
        'FSP102_PWM_FDrive_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds())
        'FSP103_PWM_FDrive_ComparatorLimits
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds())
        'FSP105_IGBT_AlternateSetValue
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value())
        'FSP106_EnergyRecoverLimitation_CurrentDriveValue
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits())
        'FSP108_Current_Compartor_Configword
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP108_Current_Compartor_Configword", LevelDetectorControl.f_sFSPxxx_ComparatorLimits())
        'FSP110_DACxSourceSelectionMultiplexer / FSP111_DACGain_Offset
        btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()
    End Sub

    ''' <summary>
    ''' Queues the internal scope TFT settings (FSP114) before its configuration (FSP116), both
    ''' through the scope user control.
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        UserControl_MFUintScope.FSP114_WriteTFTSettings()
        UserControl_MFUintScope.FSP116_WriteConfiguration()
    End Sub
'''<summary>
''' Sends the factors of the three difference multiplier blocks.
''' </summary>
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        'FSP061_DifferenceCalculatorMultiplier
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP061_DifferenceCalculatorMultiplier", DifferenceMultiplierControl3.f_sMultiplierAsHexValue() & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
    End Sub



    ''' <summary>
    ''' Converts a factor to fixed point with 20 fractional bits, e.g. 1.5 * 2^20 = 1572864. CLng
    ''' rounds to the nearest integer, halves to even, and throws OverflowException if the product
    ''' lies outside the Long range.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long
        Return CLng(DCCT_Factor * 2 ^ 20)
    End Function

    ''' <summary>
    ''' Zeroes the shared accumulator, sends bit 7 of FSP013_PeripheralConfig as False through
    ''' mod_General_FSP_BitManipulation, and only then raises FriendGlobal_bBuildChecksum, so that
    ''' bit write itself goes out while the flag is still down.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0
        'Enable the generation of a Checksum on received data
        mod_General.mod_General_FSP_BitManipulation(LONG_ZERO, LONG_ZERO, "FSP013_PeripheralConfig", 7, False)
        FriendGlobal_bBuildChecksum = True
    End Sub
    ''' <summary>
    ''' Mirrors the start routine in reverse order. The flag drops first, so the FSP013 bit 7 write
    ''' and the FSP058 checksum write that follow both happen with it down. The accumulated value is
    ''' sent with width 6.
    ''' </summary>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        'Disable the generation of a Checksum on received data
        FriendGlobal_bBuildChecksum = False
        mod_General.mod_General_FSP_BitManipulation(LONG_ZERO, LONG_ZERO, "FSP013_PeripheralConfig", 7, True)
        'FSP058_ParameterChecksumValue
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP058_ParameterChecksumValue", mod_Convert.mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
    End Sub
    ''' <summary>
    ''' Also called without arguments from SendControllerConfTabParameters, so its signature must
    ''' stay parameterless. Sends FSP110 with the same bitmap-plus-reversed-indices layout as
    ''' FSP070, then FSP111 with a gain and an offset field per DAC, DAC 4 first. Each gain is
    ''' parsed from its text box and scaled by 2^22 before CLng, so a gain of 1.0 becomes 4194304,
    ''' hex 400000, sent with width 6. Each offset goes through mod_Convert_DoubleToHexString with
    ''' the same ±11 range arguments used for set values A to D.
    ''' </summary>
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        Dim lMuxConfigurationBitmap As Long = 0
        ' Bit n carries the inverted-output flag of DAC n+1, summed into one value as for the
        ' controller multiplexer.
        lMuxConfigurationBitmap = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lMuxConfigurationBitmap += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        'FSP110_DACxSourceSelectionMultiplexer (Bit 0 = GainA, Bit 1 = GainB ,Bit2 = GainC , Bit3 = GainD)
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP110_DACxSourceSelectionMultiplexer", _
              mod_Convert.mod_Convert_LongToHexString(lMuxConfigurationBitmap, 2) & _
              MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
              MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
              MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
              MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        'FSP111_DACGain_Offset
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP111_DACGain_Offset", _
              mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 2 ^ 22), 6) & _
              mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_4.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
              mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 2 ^ 22), 6) & _
              mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_3.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
              mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 2 ^ 22), 6) & _
              mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_2.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
              mod_Convert.mod_Convert_LongToHexString(CLng(mod_Convert.mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 2 ^ 22), 6) & _
              mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_DACOffset_1.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Shared Leave handler for the four gain boxes. Right(name, length − 4) drops the first four
    ''' characters, so "tbo_DACGain_4" (13 characters) yields "DACGain_4" for the message and
    ''' caption. Validation runs only once bFormCompletelyLoaded is set; before that the text stays
    ''' as entered. The result of mod_Strings_CheckAndFormatValue, bounded by cdMinDACGainValue and
    ''' cdMaxDACGainValue with format "0.0000", replaces the box text, which the DAC write later
    ''' parses.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, _
    tbo_DACGain_3.Leave, _
    tbo_DACGain_2.Leave, _
    tbo_DACGain_1.Leave

        Dim lTextBox As System.Windows.Forms.TextBox = DirectCast(sender, System.Windows.Forms.TextBox)
        Dim txt As String = Microsoft.VisualBasic.Right(lTextBox.Name, Len(lTextBox.Name) - 4)

        If bFormCompletelyLoaded Then
            lTextBox.Text = mod_Strings_CheckAndFormatValue(lTextBox.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & txt & " value must not", _
                                                            "", "0.0000", "DAC " & txt, False)
        End If
    End Sub
    ''' <summary>
    ''' Works like the gain handler but is bounded by cdMinDACOffsetValue and cdMaxDACOffsetValue;
    ''' "tbo_DACOffset_2" yields "DACOffset_2".
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_4.Leave, _
    tbo_DACOffset_3.Leave, _
    tbo_DACOffset_2.Leave, _
    tbo_DACOffset_1.Leave

        Dim lTextBox As System.Windows.Forms.TextBox = DirectCast(sender, System.Windows.Forms.TextBox)
        Dim txt As String = Microsoft.VisualBasic.Right(lTextBox.Name, Len(lTextBox.Name) - 4)

        If bFormCompletelyLoaded Then
            lTextBox.Text = mod_Strings_CheckAndFormatValue(lTextBox.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & txt & " value must not", _
                                                            "", "0.0000", "DAC " & txt, False)
        End If
    End Sub

    ''' <summary>
    ''' Each of the four set-value buttons sends only its own register, FSP030 to FSP033, converting
    ''' the box text with the same range arguments as the DAC offsets; no other register is written
    ''' with it.
    ''' </summary>
    Private Sub ControllerSendSetValueA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        'FSP030_SetValue_A
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP030_SetValue_A", mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    Private Sub ControllerSendSetValueB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        'FSP031_SetValue_B
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP031_SetValue_B", mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    Private Sub ControllerSendSetValueC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click
        'FSP032_SetValue_C
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP032_SetValue_C", mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    Private Sub ControllerSendSetValueD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click
        'FSP033_SetValue_D
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", LONG_ZERO, LONG_ZERO, "FSP033_SetValue_D", mod_Convert.mod_Convert_DoubleToHexString(CDbl(mod_Convert.mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text)), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub


    ''' <summary>
    ''' Keeps set values A to D within -11 to 11, the same bounds passed to
    ''' mod_Convert_DoubleToHexString when they are sent, and formats them as "0.00" with unit "V".
    ''' For example, "tbo_ControllerSetValueA" yields "ControllerSetValueA" as the caption.
    ''' </summary>
    Private Sub ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueA.Leave, _
        tbo_ControllerSetValueB.Leave, _
        tbo_ControllerSetValueC.Leave, _
        tbo_ControllerSetValueD.Leave

        Dim lTextBox As System.Windows.Forms.TextBox = DirectCast(sender, System.Windows.Forms.TextBox)
        Dim txt As String = Microsoft.VisualBasic.Right(lTextBox.Name, Len(lTextBox.Name) - 4)

        If bFormCompletelyLoaded Then
            lTextBox.Text = mod_Strings_CheckAndFormatValue(lTextBox.Text, 11.0, -11.0, "The set value must not", _
                                                            "V", "0.00", txt, False)
        End If
    End Sub

    ''' <summary>
    ''' The update itself lives in ControllerConfig_ExpertModeCheck, which takes no arguments and
    ''' reads the check box state directly.
    ''' </summary>
    Private Sub chb_ControllerConfig_ExpertMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chb_ControllerConfig_ExpertMode.CheckedChanged
        ControllerConfig_ExpertModeCheck()
    End Sub

    ''' <summary>
    ''' When checked, paints the connector labels black and enables the level detector, difference
    ''' multiplier 3 and the two actual-value labels. When unchecked, paints them dark gray and
    ''' disables them, and also resets state the checked branch leaves alone: live view, level
    ''' detector activation and expansion, and the adder summand 2 switch image.
    ''' </summary>
    Private Sub ControllerConfig_ExpertModeCheck()
        If chb_ControllerConfig_ExpertMode.Checked Then
            lbl_CurrentLevelDetectorOutput_1.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.Black
            lbl_CurrentLevelDetectorOutput_3.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.Black
            lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.Black
            lbl_CurrentLevelDetectorOutput_6.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_7.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_8.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_9.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_10.ForeColor = Color.Black
            lbl_SwitchInput2_1.BackColor = Color.Black
            lbl_SwitchInput2_2.BackColor = Color.Black
            LevelDetectorControl.Enabled = True
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = Color.Black
            DifferenceMultiplierControl3.Enabled = True
            LevelDetectorControl.Enabled = True

            Label64.BackColor = Color.Black
            Label65.BackColor = Color.Black
            Label121.BackColor = Color.Black
            Label128.BackColor = Color.Black
            Label138.BackColor = Color.Black
            Label139.BackColor = Color.Black
            Label140.BackColor = Color.Black
            lbl_Controller1ActualValue.Enabled = True
            lbl_Controller2ActualValue.Enabled = True
        Else
            lbl_CurrentLevelDetectorOutput_1.BackColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_3.BackColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_6.BackColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_7.BackColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_8.BackColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_9.BackColor = Color.DarkGray
            lbl_CurrentLevelDetectorOutput_10.ForeColor = Color.DarkGray
            lbl_SwitchInput2_1.BackColor = Color.DarkGray
            lbl_SwitchInput2_2.BackColor = Color.DarkGray

            LevelDetectorControl.Enabled = False
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = Color.DarkGray
            DifferenceMultiplierControl3.Enabled = False
            ' Live view here, and the level detector flags below, are cleared before each
            ' chk_ExpandControl_DoWork call, so that call runs with the new values already in
            ' place.
            DifferenceMultiplierControl3.pbLiveViewEnabled = False
            DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
            LevelDetectorControl.pbLevelDetectorActivated = False
            LevelDetectorControl.pbchk_ExpandControl = False
            LevelDetectorControl.pbLiveViewEnabled = False
            LevelDetectorControl.chk_ExpandControl_DoWork()
            LevelDetectorControl.Enabled = False
            ' Only this branch sets the switch image; turning expert mode back on leaves it
            ' showing right-active.
            lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25

            Label64.BackColor = Color.DarkGray
            Label65.BackColor = Color.DarkGray
            Label121.BackColor = Color.DarkGray
            Label128.BackColor = Color.DarkGray
            Label138.BackColor = Color.DarkGray
            Label139.BackColor = Color.DarkGray
            Label140.BackColor = Color.DarkGray
            lbl_Controller1ActualValue.Enabled = False
            lbl_Controller2ActualValue.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Scans slots 1 to 11 and modules 1 to 8, skipping positions whose iPCAModuleTypeNumber is 0;
    ''' an empty result means no position qualifies. Each entry is slot (width 1), module (width 1),
    ''' class (width 2) and subclass (width 2), so slot 10, module 3, class 5, subclass 18 gives
    ''' "A30512". Slot 11 and module 8 still fit one hex digit.
    ''' </summary>
    Private Function CalcHWConfigVerification() As String
        'Read the MinRequirement for the Controller ' FDrive
        Dim lHWControlVerificationString As String = ""

        For lSloat As Short = 1 To 11
            For lModule As Short = 1 To 8
                If FriendGlobal_strctModuleInfo(lSloat, lModule).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                    lHWControlVerificationString &= mod_Convert_LongToHexString(lSloat, 1) & _
                                                    mod_Convert_LongToHexString(lModule, 1) & _
                                                    mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(lSloat, lModule).MinRequirementsForPCA.iModuleClass, 2) & _
                                                    mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(lSloat, lModule).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next lModule
        Next lSloat

        Return lHWControlVerificationString
    End Function
    ''' <summary>
    ''' Whenever the remote control tab becomes selected, queues an "RD" of FSP013_PeripheralConfig
    ''' with an empty payload; the tab is identified by comparing Name values.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        'FSP013_PeripheralConfig
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP013_PeripheralConfig", "")
    End Sub

    ''' <summary>
    ''' Fills the logger's channel list, with index 0 being "Disabled", and hands the list object
    ''' over whole through plstDataLoggerEntrys. DataLogger_RecordData chooses registers by
    ''' substrings of a channel name ("supply", "Temperature", "ActualValue", "Controller1",
    ''' "Controller2"), and the entries here use those same words.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstlist As New List(Of String)
        lstlist.Clear()
        lstlist.Add("Disabled")
        lstlist.Add("Temperature environment")
        lstlist.Add("Temperature DCDC conv.")
        lstlist.Add("Temperature regulator")
        'MFU SE Model 7.02
        lstlist.Add("+1,2V supply")
        lstlist.Add("+2,5V supply")
        lstlist.Add("+3,3V supply")
        lstlist.Add("+5,0V supply")
        lstlist.Add("+12,0V supply")
        lstlist.Add("-12,0V supply")
        lstlist.Add("PAD1 supply")
        lstlist.Add("PAD2 supply")
        lstlist.Add("ActualValue A")
        lstlist.Add("ActualValue B ")
        lstlist.Add("Controller1 SetValue")
        lstlist.Add("Controller1 ActualValue ")
        lstlist.Add("Controller1 SetValueDeviation")
        lstlist.Add("Controller1 P_Output")
        lstlist.Add("Controller1 I_Output")
        lstlist.Add("Controller1 PI_Output")
        lstlist.Add("Controller2 SetValue")
        lstlist.Add("Controller2 ActualValue")
        lstlist.Add("Controller2 SetValueDeviation")
        lstlist.Add("Controller2 P_Output")
        lstlist.Add("Controller2 I_Output")
        lstlist.Add("Controller2 PI_Output")
        lstlist.Add("AdderSumOut")
        UserControl_DataLogger.plstDataLoggerEntrys = lstlist
    End Sub


    ''' <summary>
    ''' Runs only while ProjectWideVariables.bDataLoggerCapturesData is set, scanning logger
    ''' channels 1 to 20 and acting on those in use whose owner string appears in this form's Name.
    ''' Each matching channel queues its own reads, so two channels in the same group queue the same
    ''' registers twice.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As EventArgs)
        If ProjectWideVariables.bDataLoggerCapturesData Then
            For i As Integer = 1 To 20
                If FriendGlobal_strctDataLogger(i).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                    ' The tests run in this order and the first match wins: "supply", then
                    ' "Temperature", then plain actual values, then the two controllers.
                    If InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "supply") > 0 Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP050_SupplyMonitoring", "")   'Firmwareanpassung 10-05-2013
                    ElseIf InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Temperature") > 0 Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP053_ModuleTemperatures", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "ActualValue") > 0 And InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Controller") = 0 Then
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP020_ActualValue_A", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP021_ActualValue_B", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Controller1") > 0 Then
                        ' A Controller1 channel reads the whole controller 1 group plus the adder
                        ' sum, whichever of its values was selected.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP071_Controller1_SetValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP072_Controller1_ActualValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP077_Controller_Values", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP092_AdderSumOut", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Controller2") > 0 Then
                        ' Reads the same kind of group for controller 2, and the adder sum is read
                        ' here as well.
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP081_Controller1_SetValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP082_Controller1_ActualValue", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP087_Controller_Values", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", LONG_ZERO, LONG_ZERO, "FSP092_AdderSumOut", "")
                    End If
                End If
            Next i
        End If
    End Sub


End Class
End Namespace
