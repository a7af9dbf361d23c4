' Queues register writes and reads for a power module's configuration form through
' mod_Events_WriteIntoUSBSendBuffer, building each payload from the form's custom controls and
' text boxes. SendControllerConfTabParameters pushes the controller chain in a fixed order and
' ends by calling the difference-multiplier and DAC writers, which also serve their own buttons.
' Several payloads are concatenated hex strings led by a flags word built from bit positions, so
' the order of concatenation sets the field layout. A checksum accumulator in mod_Variables is
' zeroed by Start_BuildChecksumOverAllWRParameterData and sent by
' StopAndWrite_BuildChecksumOverAllWRParameterData, so the two must run in that order around the
' writes in between. Leave handlers range-check entries once the form has loaded, an expert-mode
' switch greys or enables parts of the diagram, and a data-logger routine queues reads for active
' channels by keyword.
Imports ACU_Controls
Imports ShowMsg
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Printing
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_1
    Inherits Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

   
    ''' <summary>
    ''' Sends the controller conf tab parameters.
    ''' </summary>
    Private Sub SendControllerConfTabParameters()

        ' Reused for three different words in this method: the controller mux flags, the adder mux
        ' flags and the comparator flags. Each group starts with a plain assignment, so earlier
        ' bits never leak into the next word.
        Dim plSourceComparatorConfig As Long = 0
        Dim psSelValue2CompP2Comp As String = ""

        'Slope Limiter 1
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)

        'Difference Multiplier
        WriteDifferenceMultiplierSettingsIntoMFURAM_Click()


        'Muxcontrol Controller 1
        plSourceComparatorConfig = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        ' Bits 0 to 3 are distinct positions, so adding the four results combines them into one
        ' flags value. If only SetValue1 and ActualValue2 are inverted, the value is 1 + 8 = 9.
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)

        ' Flags come first as two hex digits, followed by the four mux selections in the reverse
        ' of the bit order (ActualValue2, SetValue2, ActualValue1, SetValue1). Swapping two terms
        ' would hand one multiplexer's selection to another.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(plSourceComparatorConfig, 2) & MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue & MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)


        'Controller Configuration 1
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        ' Controller 1's limits, PI settings and both comparator threshold sets are each read from
        ' PiControllerControl1 and queued as separate registers, in ascending register order.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)


        'Slope Limiter 2 & Controller Configuration 2
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings)
        ' Controller 2 mirrors controller 1 with registers offset by ten, each read from
        ' PiControllerControl2.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)


        ' The two selection indices go out as one hex digit each, controller 2 first. The +1
        ' shifts the index, so a selected index of 0 is sent as 1 and index 2 as 3, giving "13"
        ' for those two choices.
        psSelValue2CompP2Comp = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        psSelValue2CompP2Comp += mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", psSelValue2CompP2Comp)


        ' The plain assignment drops the controller mux flags built above before the adder flags
        ' are assembled on the same bit positions 0 to 3.
        plSourceComparatorConfig = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)

        'Adder/Source Out
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(plSourceComparatorConfig, 2) & muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue & muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)

        'Adder Limiter
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits & mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits)

        'Comparator Configuration
        plSourceComparatorConfig = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        ' The comparator word uses bits 0, 1, 3, 5, 7, 8, 10, 11 and 12; bits 2, 4, 6 and 9 are
        ' never set here. It is written as four hex digits, so everything up to bit 15 fits.
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        plSourceComparatorConfig += mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)

        ' With only controller 1's I-part comparator and the ERL comparator active, the value is 1
        ' + 1024 = 1025 before conversion to four hex digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(plSourceComparatorConfig, 4))


        'V5Control
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)

        'Degauss Threshold
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)

        'StaticValue Control
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)

        ' Both controllers' static-value thresholds go to neighbouring registers, controller 1 to
        ' FSP102 and controller 2 to FSP103.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)

        'Udrive
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)

        'Energy Recover Control
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)

        'Output Current Control
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP108_Current_Compartor_Configword", LevelDetectorControl.f_sFSPxxx_ComparatorLimits)

        'Write SD-Card DAC Configuartion 
        btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()

    End Sub

    ''' <summary>
    ''' The scope control writes its TFT settings before its configuration; both are queued through
    ''' the control's own methods.
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        Me.UserControl_MFUintScope.FSP114_WriteTFTSettings()
        Me.UserControl_MFUintScope.FSP116_WriteConfiguration()
    End Sub

    ''' <summary>
    ''' Takes no sender or event arguments, so SendControllerConfTabParameters can call it directly
    ''' as well as through the button. Multipliers are concatenated 3, 2, 1, so control 3 fills the
    ''' leading field.
    ''' </summary>
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        'Difference Multiplier
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", DifferenceMultiplierControl3.f_sMultiplierAsHexValue & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
    End Sub

    ''' <summary>
    ''' Scales the factor by 1048576 (2^20) and rounds with CLng, which rounds halves to the nearest
    ''' even value: 1.5 gives 1572864. A product outside the Long range makes CLng throw an
    ''' OverflowException.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long
        Return CLng(DCCT_Factor * 1048576.0#)
    End Function

    ''' <summary>
    ''' Zeroes the shared accumulator and clears bit 7 of FSP013 before FriendGlobal_bBuildChecksum
    ''' is raised, so both steps happen while the flag is still off.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()

        mod_Variables.FriendGlobal_lBuildChecksumOverAllWRParameterData = 0

        '***************************************************************************************************************************************
        'NOTE: The next mod_General_FSP_BitManipulation instructions takes effect(only) after writing the parameter checksum again by
        '      mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
        '***************************************************************************************************************************************
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)

        ' From here until StopAndWrite_BuildChecksumOverAllWRParameterData runs, the flag stays
        ' set for whatever write code reads it.
        mod_Variables.FriendGlobal_bBuildChecksum = True

    End Sub

    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        ' The flag is lowered first, so the bit-7 write and the checksum write below happen after
        ' the flag is off.
        mod_Variables.FriendGlobal_bBuildChecksum = False

        '***************************************************************************************************************************************
        'NOTE: The next mod_General_FSP_BitManipulation instructions takes effect(only) after writing the parameter checksum again by
        '      mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
        '***************************************************************************************************************************************
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)

        ' Sends the accumulated value as six hex digits. Calling this without a preceding Start
        ' sends whatever the accumulator last held.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(mod_Variables.FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
    End Sub

    '*******************************************************
    'DAC SECTION
    '*******************************************************
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        ' Holds the DAC inversion flags; bits 0 to 3 map to DAC1 to DAC4 and are summed the same
        ' way as the controller mux flags.
        Dim lInvertedOutputBits As Long = 0

        '****************************************************
        'Write SD-Card DAC Selection 
        '****************************************************
        lInvertedOutputBits = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lInvertedOutputBits += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lInvertedOutputBits += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lInvertedOutputBits += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' Same layout as the controller mux register: two flag digits, then the selections for
        ' DAC4, DAC3, DAC2 and DAC1, in that order.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lInvertedOutputBits, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)


        ' Each DAC gets a gain field then an offset field, channels 4 down to 1. A gain is scaled
        ' by 4194304 and rounded by CLng: a text of "1.0000" becomes 4194304 and "0.5000" becomes
        ' 2097152. Offsets use the same ±11 conversion as the controller set values. The text
        ' boxes are read as they stand; no range check runs here.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP111_DACGain_Offset", mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304#), 6) & _
                                                                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09) & _
                                                                               mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304#), 6) & _
                                                                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09) & _
                                                                               mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304#), 6) & _
                                                                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09) & _
                                                                               mod_Convert_LongToHexString(CLng(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304#), 6) & _
                                                                               mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09))

       
    End Sub

    ''' <summary>
    ''' Shared by all four gain boxes; sender tells which box lost focus.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_3.Leave, tbo_DACGain_2.Leave, tbo_DACGain_1.Leave, tbo_DACGain_4.Leave
        Dim psNameOfGainEntry As String
        Dim p_txtGain As TextBox = CType(sender, TextBox)

        ' Drops the first four characters of the control name, so "tbo_DACGain_3" becomes
        ' "DACGain_3" for the message text and the "DAC DACGain_3" caption.
        psNameOfGainEntry = Strings.Right(p_txtGain.Name, Len(p_txtGain.Name) - 4)

        ' Before the form has finished loading, the text is left untouched, so values filled in
        ' during load are not checked or reformatted.
        If bFormCompletelyLoaded Then
            ' The returned text replaces the entry and is formatted to four decimals against the
            ' DAC gain limits.
            p_txtGain.Text = mod_Strings_CheckAndFormatValue(p_txtGain.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & psNameOfGainEntry & " value must not", "", "0.0000", "DAC " & psNameOfGainEntry, False)
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the gain handler, but checked against the DAC offset limits.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_3.Leave, tbo_DACOffset_2.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_4.Leave
        Dim psNameOfOffsetEntry As String
        Dim p_txtOffset As TextBox = CType(sender, TextBox)

        psNameOfOffsetEntry = Strings.Right(p_txtOffset.Name, Len(p_txtOffset.Name) - 4)

        If bFormCompletelyLoaded Then
            p_txtOffset.Text = mod_Strings_CheckAndFormatValue(p_txtOffset.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & psNameOfOffsetEntry & " value must not", "", "0.0000", "DAC " & psNameOfOffsetEntry, False)
        End If

    End Sub

    '***************************************************************************************************************************
    'CONTROLLER CONFIGURATION
    '***************************************************************************************************************************
    Private Sub ControllerSendSetValueA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        ' Sends box A's text unchecked; the ±11 bounds match those used by
        ' ControllerSetValueX_Leave. Each of the four buttons writes one set value to its own
        ' register, FSP030 to FSP033.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueD_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text), 6, 11.0#, -11.0#, 32, 5.122274161577754E-09))
    End Sub

    '*************************************************************
    '--CONTROLLER CONFIGURATION ---(CONTROLLER 1 AND CONTROLLER2)
    '*************************************************************
    Private Sub ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueD.Leave, tbo_ControllerSetValueC.Leave, tbo_ControllerSetValueB.Leave, tbo_ControllerSetValueA.Leave
        ' One handler serves all four set-value boxes, identified through sender.
        Dim p_txtControlEntry As TextBox = CType(sender, TextBox)
        Dim psName As String

        ' "tbo_ControllerSetValueA" becomes "ControllerSetValueA", used as the caption of the
        ' range message.
        psName = Strings.Right(p_txtControlEntry.Name, Len(p_txtControlEntry.Name) - 4)

        If bFormCompletelyLoaded Then
            ' Entries are limited to -11 to 11 with unit "V" and reformatted to two decimals, and
            ' only once the form has loaded.
            p_txtControlEntry.Text = mod_Strings_CheckAndFormatValue(p_txtControlEntry.Text, 11.0#, -11.0#, "The set value must not", "V", "0.00", psName, False)
        End If

    End Sub

    '**********************************************************************************************
    'EXTENDED USER CONTROLLER CONFIGURATION
    '**********************************************************************************************
    Private Sub chb_ControllerConfig_ExpertMode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chb_ControllerConfig_ExpertMode.CheckedChanged
        ' Forwards to ControllerConfig_ExpertModeCheck, which holds the whole enable/grey logic.
        ControllerConfig_ExpertModeCheck()
    End Sub

    Private Sub ControllerConfig_ExpertModeCheck()

        ' Checking the box only recolours and enables; it does not turn on live view, the level
        ' detector or expansion, which the unchecked branch switches off.
        If chb_ControllerConfig_ExpertMode.Checked = True Then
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
            ' Repeated at the end of this block; both assignments set the same state.
            LevelDetectorControl.Enabled = True

            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = Color.Black
            DifferenceMultiplierControl3.Enabled = True
            LevelDetectorControl.Enabled = True

            'ControllerConfiguration
            Label64.BackColor = Color.Black
            Label65.BackColor = Color.Black
            Label121.BackColor = Color.Black
            Label128.BackColor = Color.Black

            'MUX (Controller 1 cs Controller 2)

            Label138.BackColor = Color.Black
            Label139.BackColor = Color.Black
            Label140.BackColor = Color.Black

            lbl_Controller1ActualValue.Enabled = True
            lbl_Controller2ActualValue.Enabled = True
        Else
            ' The unchecked branch greys the same labels and properties that the checked branch
            ' darkens, keeping Back/ForeColor paired as above.
            lbl_CurrentLevelDetectorOutput_1.BackColor = Color.DarkGray 'VB6: &H808080
            lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.DarkGray 'VB6: &H808080
            lbl_CurrentLevelDetectorOutput_3.BackColor = Color.DarkGray 'VB6: &H808080
            lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.DarkGray 'VB6: &H808080
            lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.DarkGray 'VB6: &H808080

            lbl_CurrentLevelDetectorOutput_6.BackColor = Color.DarkGray 'VB6: &H808080
            lbl_CurrentLevelDetectorOutput_7.BackColor = Color.DarkGray 'VB6: &H808080
            lbl_CurrentLevelDetectorOutput_8.BackColor = Color.DarkGray 'VB6: &H808080
            lbl_CurrentLevelDetectorOutput_9.BackColor = Color.DarkGray 'VB6: &H808080

            lbl_CurrentLevelDetectorOutput_10.ForeColor = Color.DarkGray 'VB6: &H808080

            lbl_SwitchInput2_1.BackColor = Color.DarkGray 'VB6: &H808080
            lbl_SwitchInput2_2.BackColor = Color.DarkGray 'VB6: &H808080
            LevelDetectorControl.Enabled = False


            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = Color.DarkGray 'VB6: &H808080
            DifferenceMultiplierControl3.Enabled = False
            ' Live view is cleared before chk_ExpandControl_DoWork runs, so that routine works
            ' with the cleared state.
            DifferenceMultiplierControl3.pbLiveViewEnabled = False
            DifferenceMultiplierControl3.chk_ExpandControl_DoWork()


            ' The level detector is deactivated, collapsed and taken off live view before its
            ' DoWork runs, and only disabled afterwards. Re-checking expert mode does not
            ' reactivate it.
            LevelDetectorControl.pbLevelDetectorActivated = False
            LevelDetectorControl.pbchk_ExpandControl = False
            LevelDetectorControl.pbLiveViewEnabled = False
            LevelDetectorControl.chk_ExpandControl_DoWork()
            LevelDetectorControl.Enabled = False


            ' Only the unchecked branch sets this switch image; the checked branch leaves it
            ' unchanged.
            lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25


            'ControllerConfiguration
            Label64.BackColor = Color.DarkGray 'VB6: &H8000000C&
            Label65.BackColor = Color.DarkGray 'VB6: &H8000000C&
            Label121.BackColor = Color.DarkGray 'VB6: &H8000000C&
            Label128.BackColor = Color.DarkGray 'VB6: &H8000000C&

            'MUX (Controller 1 cs Controller 2)

            Label138.BackColor = Color.DarkGray 'VB6: &H8000000C&
            Label139.BackColor = Color.DarkGray 'VB6: &H8000000C&
            Label140.BackColor = Color.DarkGray 'VB6: &H8000000C&

            lbl_Controller1ActualValue.Enabled = False
            lbl_Controller2ActualValue.Enabled = False
        End If
    End Sub

    '*********************************************************************************************************************************
    'HELPER FUNCTIONS
    '**********************************************************************************************************************************
    Private Function CalcHWConfigVerification() As String

        ' Row and column counters over the module table; indices start at 1.
        Dim lr As Short
        Dim lc As Short
        CalcHWConfigVerification = ""

        ' Walks an 11 by 8 grid and appends six hex characters per slot with a nonzero module type
        ' number: row and column as one digit each, then class and subclass as two digits each.
        ' Row 11, column 2, class 1, subclass 4 gives "B20104". With no populated slot the result
        ' is an empty string.
        For lr = 1 To 11
            For lc = 1 To 8
                If mod_Variables.FriendGlobal_strctModuleInfo(lr, lc).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                    CalcHWConfigVerification = CalcHWConfigVerification & mod_Convert_LongToHexString(lr, 1) & mod_Convert_LongToHexString(lc, 1) & mod_Convert_LongToHexString(CLng(mod_Variables.FriendGlobal_strctModuleInfo(lr, lc).MinRequirementsForPCA.iModuleClass), 2) & mod_Convert_LongToHexString(CLng(mod_Variables.FriendGlobal_strctModuleInfo(lr, lc).MinRequirementsForPCA.iModuleSubClass), 2)
                End If
            Next lc
        Next lr
    End Function

    ''' <summary>
    ''' Selecting the remote-control tab queues a read of FSP013 so its contents are fetched from
    ''' the module; any other tab queues nothing.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl.SelectedIndexChanged

        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")

    End Sub

    Private Sub DataLogger_Init()
        ' Builds the channel names offered by the data-logger control, with "Disabled" first.
        Dim DataLoggerListenameElements As New List(Of String)

        DataLoggerListenameElements.Clear()
        DataLoggerListenameElements.Add("Disabled")
        ' Names carry the keywords DataLogger_RecordData searches for (Supply, Temperature,
        ' ActualValue, Controller1, Controller2). Because the match is by substring, trailing
        ' spaces in some names do not affect it.
        DataLoggerListenameElements.Add("Temperature Environment")            'EXTERN
        DataLoggerListenameElements.Add("Temperature DCDC Conv.")         'EXTERN
        DataLoggerListenameElements.Add("Temperature Regulator")
        DataLoggerListenameElements.Add("+1,2V Supply")
        DataLoggerListenameElements.Add("+2,5V Supply ")
        DataLoggerListenameElements.Add("+3,3V Supply")
        DataLoggerListenameElements.Add("+5,0V Supply")
        DataLoggerListenameElements.Add("+12,0V Supply")
        DataLoggerListenameElements.Add("-12,0V Supply ")
        DataLoggerListenameElements.Add("PAD1 Supply")
        DataLoggerListenameElements.Add("PAD2 Supply")

        DataLoggerListenameElements.Add("ActualValue A")        'EXTERN
        DataLoggerListenameElements.Add("ActualValue B ")        'EXTERN

        DataLoggerListenameElements.Add("Controller1 SetValue")                'EXTERN
        DataLoggerListenameElements.Add("Controller1 ActualValue ")             'EXTERN
        DataLoggerListenameElements.Add("Controller1 SetValueDeviation")                'EXTERN
        DataLoggerListenameElements.Add("Controller1 P_Output")               'EXTERN
        DataLoggerListenameElements.Add("Controller1 I_Output")               'EXTERN
        DataLoggerListenameElements.Add("Controller1 PI_Output")               'EXTERN

        DataLoggerListenameElements.Add("Controller2 SetValue")               'EXTERN
        DataLoggerListenameElements.Add("Controller2 ActualValue")               'EXTERN
        DataLoggerListenameElements.Add("Controller2 SetValueDeviation")               'EXTERN
        DataLoggerListenameElements.Add("Controller2 P_Output")               'EXTERN
        DataLoggerListenameElements.Add("Controller2 I_Output")               'EXTERN
        DataLoggerListenameElements.Add("Controller2 PI_Output")               'EXTERN

        ' "AdderSumOut" contains none of the keywords, so a channel with this name queues no read
        ' by itself; FSP092 is queued only together with a controller channel.
        DataLoggerListenameElements.Add("AdderSumOut")               'EXTERN

        ' The list is handed over as a whole to the control's property.
        UserControl_DataLogger.plstDataLoggerEntrys = DataLoggerListenameElements

    End Sub

    '*************************************************************************************************************************
    'FUNCTION
    '*************************************************************************************************************************
    'Data Logger
    'Read parameters for writing data into an external device
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As EventArgs)

        Dim iDLChannel As Integer

        ' Nothing is queued unless capture is running.
        If ProjectWideVariables.bDataLoggerCapturesData = True Then
            ' Checks all 20 logger channels; each in-use channel whose owning-form text is
            ' contained in this form's name queues its reads, so two Supply channels queue FSP050
            ' twice per call.
            For iDLChannel = 1 To 20
                If FriendGlobal_strctDataLogger(iDLChannel).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iDLChannel).sDLChannelInUseByThisForm) Then
                    ' The first matching word decides the reads, tested in the order Supply,
                    ' Temperature, ActualValue, Controller1, Controller2. "Controller1
                    ' ActualValue" and "Controller2 ActualValue" skip the ActualValue branch and
                    ' queue the controller reads, not FSP020 and FSP021. Changing this order or a
                    ' channel name changes which registers are read.
                    If InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Supply") > 0 Then
                        ' All supply channels share one register read.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Temperature") > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "ActualValue") > 0 And InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Controller") = 0 Then
                        ' Queues both actual-value registers whether the channel is A or B.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Controller1") > 0 Then
                        ' Controller 1 channels queue set value, actual value, controller values,
                        ' deviation and the adder sum, regardless of which controller quantity the
                        ' channel names.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Controller2") > 0 Then
                        ' Controller 2 channels queue the same five reads from the controller 2
                        ' register block, FSP081 to FSP087, plus the shared adder sum.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                    End If
                End If
            Next
        End If
    End Sub

End Class
End Namespace
