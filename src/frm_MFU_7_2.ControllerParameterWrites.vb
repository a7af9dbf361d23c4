' Turns the controller, adder, comparator and DAC settings of this form into FSP parameter writes
' and queues them with mod_Events_WriteIntoUSBSendBuffer, either all at once through
' SendControllerConfTabParameters or one group per button. Parameters with several fields are
' built by summing per-position bit values into a flags word and then appending each control's hex
' fragment in a fixed order, so the string order is the order sent. A checksum window is opened by
' Start_BuildChecksumOverAllWRParameterData and closed by
' StopAndWrite_BuildChecksumOverAllWRParameterData through shared globals, so the two are meant to
' be called as a pair. Text box Leave handlers range-check input only once bFormCompletelyLoaded
' is set, and the data logger part maps channel names to read commands by substring tests.
Imports ACU_Controls.ACU_Controls_TypeDefinitions_07_0001
Imports ACU_Controls.ACU_Shared_TypeDefinitions_07_0001
Imports ACU_Controls.ACU_Controls_TypeDefinitions_07_0001.El_State_DoubleSetQuintupleActValue
Imports ACU_Controls.ACU_Controls_TypeDefinitions_07_0001.SynScaling
Imports ACU_Controls.ACU_Controls_TypeDefinitions_07_0001.DCCT
Imports ShowMsg.frm_ShowMessage.ButtonPressed
Imports Power_Config_Advanced.mod_Variables.mod_Variables_DifferenceMultiplier

Namespace Power_Config_Advanced
Partial Class frm_MFU_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ' Dieses Formular wird vollständig geladen


#Region "Sendewerte in die Module übertragen bzw. Read-Befehle an die Module senden, um Info über Parameter zu erhalten "

    '--------------------------------------------------
    ' MFU Config - Control Configuration
    '--------------------------------------------------
    Private Sub SendControllerConfTabParameters()

        ' Queues the whole controller tab in a fixed order: slope limiter, difference multipliers,
        ' input multiplexers, both controllers, the P2 comparator input selection, adder
        ' multiplexers and limits, the comparator control word, comparator and static values, and
        ' finally the DAC configuration. Each step only appends to the USB send buffer. The two
        ' locals are reused for several parameters, and each group starts by overwriting them with
        ' plain assignment rather than adding to the previous value.
        Dim lFSPxxx_Value As Long = 0
        Dim strFSPxxx_Value As String = ""

        ' The slope limiter control supplies the complete FSP060 value string; nothing is
        ' formatted here.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter", SlopeLimiterControl.f_sFSPxx_SlopeLimiter_Settings)

        ' Calls the difference multiplier button handler directly, so FSP061 is sent as part of
        ' this batch as well as from its own button.
        WriteDifferenceMultiplierSettingsIntoMFURAM_Click()
        ' Input Side Source Multiplexer
        lFSPxxx_Value = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        ' Bit positions 0 to 3 hold the inverted-output flags of SetValue1, ActualValue1,
        ' SetValue2 and ActualValue2. The sum is formatted with width 2 and becomes the first part
        ' of FSP070.
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        ' In the FSP070 string below, the multiplexer indices follow the flags in reverse order,
        ' ActualValue2 first and SetValue1 last. Swapping two fragments therefore changes which
        ' multiplexer receives which index.
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)

        ' Input Side Source Multiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(lFSPxxx_Value, 2) & _
                                          MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)
        ' Controller 1
        '//////////////
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        ' Each controller gets the same four writes: limits, PI settings, I-part disable
        ' thresholds and P2 enable thresholds. Controller 1 uses FSP073, 074, 075 and 078, and
        ' controller 2 uses the same offsets from FSP083. All strings come ready-formatted from
        ' the controller controls.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds())

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)
        'Controller 2
        '//////////////
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds())
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)
        '//////////////
        ' Controller 1 / Controller 2
        '//////////////
        strFSPxxx_Value = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        ' FSP097 packs both P2 comparator input selections into two single-width fields,
        ' controller 2 first. Each combo index is shifted by one, so index 0 is sent as 1 and an
        ' unselected combo (-1) as 0. For example, controller 2 at index 2 and controller 1 at
        ' index 0 give the values 3 and then 1.
        strFSPxxx_Value = strFSPxxx_Value & mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", strFSPxxx_Value)

        ' Adder Input Multiplexer
        lFSPxxx_Value = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' The adder multiplexers follow the FSP070 layout. Bits 0 to 3 hold the flags for Adder1
        ' summands 1 and 2 and Adder2 summands 1 and 2, and FSP090 then appends the indices from
        ' Adder2Summand2 down to Adder1Summand1.
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)
        ' Adder Source Multiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(lFSPxxx_Value, 2) & _
                                          muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & _
                                          muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue & _
                                          muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & _
                                          muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)

        ' FSP091 carries the Adder2 limits before the mmc_Adder limits, each as the min/max string
        ' its control produces.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits & mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits)


        ' functional mapping
        lFSPxxx_Value = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        ' The FSP095 control word collects comparator enables at positions 0, 1, 3, 5, 7, 8, 10,
        ' 11 and 12. Positions 2, 4, 6 and 9 are never set here, and the word is formatted with
        ' width 4.
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)

        ' Positions 7 and 8 repeat the meaning of positions 0 and 1 for controller 2.
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)

        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        ' Positions 11 and 12 carry the static value output flags of controller 1 and controller
        ' 2. Their comparator thresholds go out as FSP102 and FSP103 below.
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(lFSPxxx_Value, 4))

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)
        ' FSP102 and FSP103 share the PWM_FDrive label but take their thresholds from controller 1
        ' and controller 2 respectively.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)

        ' FSP105 takes the value string of UStaticValueControl unchanged.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)
        ' ERLControl supplies both the enable at position 10 of FSP095 and these limits, so both
        ' come from the same control state in one batch.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP108_Current_Compartor_Configword", LevelDetectorControl.f_sFSPxxx_ComparatorLimits)

        ' The DAC block is sent last by calling its button handler directly, so FSP110 and FSP111
        ' belong to this batch too.
        btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()

    End Sub

    ''' <summary>
    ''' Pushes the internal scope configuration by having the scope control write FSP114 and then
    ''' FSP116.
    ''' </summary>
    Private Sub SendInternalScopeParameters()

        UserControl_MFUintScope.FSP114_WriteTFTSettings()
        UserControl_MFUintScope.FSP116_WriteConfiguration()

    End Sub

    '--------------------------------------------------
    ' MFU Config - DifferenceMultiplierControl1
    '--------------------------------------------------
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        ' FSP061 packs the three multiplier values with control 3 first and control 1 last. The
        ' handler is declared without sender and e, which Visual Basic accepts for a Handles
        ' clause, so SendControllerConfTabParameters can also call it directly.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", DifferenceMultiplierControl3.f_sMultiplierAsHexValue & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
    End Sub

    ''' <summary>
    ''' Multiplies a correction factor by 1048576 and converts the product to Long on return; a
    ''' factor of 0.25 gives 262144. The implicit Double to Long conversion rounds to the nearest
    ''' integer, with ties to even, and throws OverflowException if the product is outside the Long
    ''' range.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(DCCT_Factor As Double) As Long

        Return DCCT_Factor * 1048576.0

    End Function

    '--------------------------------------------------
    ' MFU Config - BuildChecksum
    '--------------------------------------------------
    Private Sub Start_BuildChecksumOverAllWRParameterData()

        ' Opens the checksum window. The shared accumulator is reset to zero and bit 7 of FSP013
        ' is set to False, and only then is the build flag raised, so the bit 7 write is issued
        ' while the flag is still False. StopAndWrite_BuildChecksumOverAllWRParameterData reads
        ' the same accumulator and is meant to follow.
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)
        FriendGlobal_bBuildChecksum = True

    End Sub

    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' Closes the window in the reverse order of the start. The flag is lowered before bit 7 of
        ' FSP013 is set back to True, so that write and the FSP058 write below are both issued
        ' with the flag False. The accumulated value is then sent as FSP058 with width 6.
        FriendGlobal_bBuildChecksum = False
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", _
                                          mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))

    End Sub


    ''' <summary>
    ''' Builds FSP110 in the same layout as FSP070: inverted-output flags of DAC1 to DAC4 at
    ''' positions 0 to 3, then the mux indices from DAC4 down to DAC1. FSP111 follows with gain and
    ''' offset pairs, also from DAC4 down to DAC1. Each gain is multiplied by 4194304 and implicitly
    ''' rounded to Long before formatting with width 6, so a gain of 0.5 gives 2097152. Each offset
    ''' goes through the same conversion arguments and ±11 bounds as the controller set values.
    ''' </summary>
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        Dim lFSPxxx_Value As Long = 0
        ' Sourcemultiplexer
        lFSPxxx_Value = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lFSPxxx_Value = lFSPxxx_Value + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(lFSPxxx_Value, 2) & _
                                          MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        ' DAC Gain / Offset
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP111_DACGain_Offset", _
                                          mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304.0, 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304.0, 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304.0, 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) & _
                                          mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304.0, 6) & _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' On leaving a DAC gain box, its text is replaced with the result of
    ''' mod_Strings_CheckAndFormatValue, bounded by cdMinDACGainValue and cdMaxDACGainValue and
    ''' formatted as "0.0000". Dropping the first four characters of the control name turns
    ''' tbo_DACGain_3 into DACGain_3, which appears as "The DACGain_3 value must not" in the message
    ''' and as "DAC DACGain_3" in the caption. Nothing happens until bFormCompletelyLoaded is True,
    ''' so text set while the form loads is left as it is.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(sender As Object, e As System.EventArgs) _
    Handles tbo_DACGain_1.Leave, tbo_DACGain_2.Leave, _
            tbo_DACGain_3.Leave, tbo_DACGain_4.Leave
        Dim objTextBox As TextBox = CType(sender, TextBox)
        Dim strGainName As String = Microsoft.VisualBasic.Right(objTextBox.Name, Len(objTextBox.Name) - 4)
        If bFormCompletelyLoaded = True Then _
            objTextBox.Text = mod_Strings_CheckAndFormatValue(objTextBox.Text, _
                                                              cdMaxDACGainValue, cdMinDACGainValue, _
                                                              "The " & strGainName & " value must not", _
                                                              "", "0.0000", "DAC " & strGainName, _
            False)
    End Sub

    ''' <summary>
    ''' Same check for the offset boxes, bounded by cdMinDACOffsetValue and cdMaxDACOffsetValue;
    ''' tbo_DACOffset_1 becomes DACOffset_1 in the message.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(sender As Object, e As System.EventArgs) _
    Handles tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave, _
            tbo_DACOffset_3.Leave, tbo_DACOffset_4.Leave
        Dim objTextBox As TextBox = CType(sender, TextBox)
        Dim strOffsetName As String = Microsoft.VisualBasic.Right(objTextBox.Name, Len(objTextBox.Name) - 4)
        If bFormCompletelyLoaded = True Then _
            objTextBox.Text = mod_Strings_CheckAndFormatValue(objTextBox.Text, _
                                                              cdMaxDACOffsetValue, cdMinDACOffsetValue, _
                                                              "The " & strOffsetName & " value must not", _
                                                              "", "0.0000", "DAC " & strOffsetName, _
            False)

    End Sub

    ''' <summary>
    ''' Each set value button sends its text box value at once as FSP030 to FSP033. The value is
    ''' converted with width 6, bounds 11 and -11, and the same remaining arguments as the DAC
    ''' offsets.
    ''' </summary>
    Private Sub ControllerSendSetValueA_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    Private Sub ControllerSendSetValueB_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    Private Sub ControllerSendSetValueC_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    Private Sub ControllerSendSetValueD_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Shared Leave handler for the four set value boxes. The control name minus its first four
    ''' characters, for example ControllerSetValueC, labels the message. Once the form has finished
    ''' loading, the value is limited to -11 to 11 with unit V and two decimals.
    ''' </summary>
    Private Sub ControllerSetValueX_Leave(sender As Object, e As EventArgs) Handles tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave, tbo_ControllerSetValueC.Leave, tbo_ControllerSetValueD.Leave
        Dim objTBElement As TextBox = CType(sender, TextBox)
        Dim strDeviceSetValue As String = Microsoft.VisualBasic.Right(objTBElement.Name, Len(objTBElement.Name) - 4)

        If bFormCompletelyLoaded Then objTBElement.Text = mod_Strings_CheckAndFormatValue(objTBElement.Text, 11.0, -11.0, "The set value must not", "V", "0.00", strDeviceSetValue, False)


    End Sub

    '--------------------------------------------------
    ' frm_MFU_7x1 - Control Configuration - Expert Mode
    '--------------------------------------------------
    Private Sub chb_ControllerConfig_ExpertMode_CheckedChanged(sender As Object, e As EventArgs) Handles chb_ControllerConfig_ExpertMode.CheckedChanged

        ' All the work is in ControllerConfig_ExpertModeCheck, which reads Checked itself rather
        ' than using the event arguments.
        ControllerConfig_ExpertModeCheck()

    End Sub

    ''' <summary>
    ''' Switches the expert-only parts of the diagram between an active look (black) and an inactive
    ''' look (dark gray), and enables or disables LevelDetectorControl, DifferenceMultiplierControl3
    ''' and the two actual value labels. The branches are not symmetric. Leaving expert mode also
    ''' turns off live view, level detector activation and the expand state, reruns
    ''' chk_ExpandControl_DoWork and sets the adder summand 2 switch image. Entering it only
    ''' recolors and re-enables, so it does not turn those settings back on.
    ''' </summary>
    Private Sub ControllerConfig_ExpertModeCheck()
        ' Wenn der Expert-Mode aktiviert ist, soll alles sichtbar sein.
        If chb_ControllerConfig_ExpertMode.Checked Then

            lbl_CurrentLevelDetectorOutput_1.BackColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_2.ForeColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_3.BackColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_4.ForeColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_5.ForeColor = System.Drawing.Color.Black
            lbl_CurrentLevelDetectorOutput_6.BackColor = System.Drawing.Color.Black

            lbl_SwitchInput2_1.BackColor = System.Drawing.Color.Black
            lbl_SwitchInput2_2.BackColor = System.Drawing.Color.Black

            LevelDetectorControl.Enabled = True
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = System.Drawing.Color.Black
            DifferenceMultiplierControl3.Enabled = True
            LevelDetectorControl.Enabled = True
            Label64.BackColor = System.Drawing.Color.Black
            Label65.BackColor = System.Drawing.Color.Black
            Label121.BackColor = System.Drawing.Color.Black
            Label128.BackColor = System.Drawing.Color.Black
            Label138.BackColor = System.Drawing.Color.Black
            Label139.BackColor = System.Drawing.Color.Black
            Label140.BackColor = System.Drawing.Color.Black

            lbl_Controller1ActualValue.Enabled = True
            lbl_Controller2ActualValue.Enabled = True

        Else
            ' If Expert Mode not active
            lbl_CurrentLevelDetectorOutput_1.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_2.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_3.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_4.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_5.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_6.BackColor = System.Drawing.Color.DarkGray

            lbl_SwitchInput2_1.BackColor = System.Drawing.Color.DarkGray
            lbl_SwitchInput2_2.BackColor = System.Drawing.Color.DarkGray

            LevelDetectorControl.Enabled = False

            'Level Detector
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = System.Drawing.Color.DarkGray
            'Differenz Multiplie 3
            DifferenceMultiplierControl3.Enabled = False
            ' Live view is switched off before chk_ExpandControl_DoWork runs, so the control
            ' applies its expand state with live view already disabled.
            DifferenceMultiplierControl3.pbLiveViewEnabled = False
            DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

            ' Activation, the expand flag and live view are cleared on the properties first;
            ' chk_ExpandControl_DoWork then acts on those cleared values.
            LevelDetectorControl.pbLevelDetectorActivated = False
            LevelDetectorControl.pbchk_ExpandControl = False
            LevelDetectorControl.pbLiveViewEnabled = False
            LevelDetectorControl.chk_ExpandControl_DoWork()
            LevelDetectorControl.Enabled = False

            ' Summand 2 Switch to Controller 1
            lbl_SwitchAdderSummand2.Image = My.Resources.Resources.Switch_DU_RightActive_29x25

            Label64.BackColor = System.Drawing.Color.DarkGray
            Label65.BackColor = System.Drawing.Color.DarkGray
            Label121.BackColor = System.Drawing.Color.DarkGray
            Label128.BackColor = System.Drawing.Color.DarkGray
            Label138.BackColor = System.Drawing.Color.DarkGray
            Label139.BackColor = System.Drawing.Color.DarkGray
            Label140.BackColor = System.Drawing.Color.DarkGray

            lbl_Controller1ActualValue.Enabled = False
            lbl_Controller2ActualValue.Enabled = False

        End If

    End Sub


#End Region

#Region "Hardware-Konfiguration errechnen"

    ' PCA Vergleicht die Hardwarekonfiguration mit den angeforderten Werten
    Private Function CalcHWConfigVerification() As String

        ' Lists every slot of the 11 by 8 FriendGlobal_strctModuleInfo grid whose PCA
        ' minimum-requirement type number is non-zero. Each listed slot adds its two indices with
        ' width 1 each, then class and subclass with width 2 each, in row-then-column order;
        ' indices up to 11 and 8 fit one hex digit. For example, slot (10, 3) with class 5 and
        ' subclass 1 contributes the values 10, 3, 5 and 1 in widths 1, 1, 2 and 2. If no slot
        ' qualifies, the result is the empty string.
        Dim lRetVal As String = ""
        Dim i1 As Int16
        Dim i2 As Int16

        For i1 = 1 To 11
            For i2 = 1 To 8
                ' Index 0 of either dimension is never visited.
                If (FriendGlobal_strctModuleInfo(i1, i2).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0) Then
                    lRetVal = lRetVal & mod_Convert_LongToHexString(i1, 1) & _
                                        mod_Convert_LongToHexString(i2, 1) & _
                                        mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(i1, i2).MinRequirementsForPCA.iModuleClass, 2) & _
                                        mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(i1, i2).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next

        Next
        Return lRetVal

    End Function


#End Region

#Region "Form-V-Elements: Ereignis-Prozeduren - Tabcontrol - Datenlogger - Interner_Scope "

    Private Sub TabRemoteContol_SelectIndexChanged(sender As Object, e As System.EventArgs) Handles TabControl.SelectedIndexChanged

        ' The tab is matched by Name, and selecting the remote control tab queues a read of
        ' FSP013, the same parameter whose bit 7 the checksum routines set.
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then

            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "") ' ' ' changed from FSP058 - Parameter Checksum 

        End If

    End Sub

    Private Sub DataLogger_Init()

        ' A fresh list is built on each call and handed over whole by assigning
        ' plstDataLoggerEntrys.
        Dim lstDL_Entries As New List(Of String)

        lstDL_Entries.Clear()

        ' The data logger gets these names in this order, with "Disabled" first. The recording
        ' routine picks its reads by searching channel names for "supply", "Temperature",
        ' "ActualValue", "Controller1" and "Controller2", so renaming an entry can change which
        ' reads are sent.
        lstDL_Entries.Add("Disabled")
        lstDL_Entries.Add("Temperature environment")
        lstDL_Entries.Add("Temperature DCDC conv.")
        lstDL_Entries.Add("Temperature regulator")
        lstDL_Entries.Add("+1,2V supply")
        lstDL_Entries.Add("+2,5V supply")
        lstDL_Entries.Add("+3,3V supply")
        lstDL_Entries.Add("+5,0V supply")
        lstDL_Entries.Add("+12,0V supply")
        lstDL_Entries.Add("-12,0V supply")
        lstDL_Entries.Add("PAD1 supply")
        lstDL_Entries.Add("PAD2 supply")
        lstDL_Entries.Add("ActualValue A")
        ' The trailing spaces in this name and in "Controller1 ActualValue " are part of the
        ' entries; the InStr substring tests in DataLogger_RecordData are not affected by them.
        lstDL_Entries.Add("ActualValue B ")
        lstDL_Entries.Add("Controller1 SetValue")
        lstDL_Entries.Add("Controller1 ActualValue ")
        lstDL_Entries.Add("Controller1 SetValueDeviation")
        lstDL_Entries.Add("Controller1 P_Output")
        lstDL_Entries.Add("Controller1 I_Output")
        lstDL_Entries.Add("Controller1 PI_Output")
        lstDL_Entries.Add("Controller2 SetValue")
        lstDL_Entries.Add("Controller2 ActualValue")
        lstDL_Entries.Add("Controller2 SetValueDeviation")
        lstDL_Entries.Add("Controller2 P_Output")
        lstDL_Entries.Add("Controller2 I_Output")
        lstDL_Entries.Add("Controller2 PI_Output")
        lstDL_Entries.Add("AdderSumOut")


        UserControl_DataLogger.plstDataLoggerEntrys = lstDL_Entries

    End Sub

    ''' <summary>
    ''' While ProjectWideVariables.bDataLoggerCapturesData is True, walks logger channels 1 to 20
    ''' and queues RD commands for each channel that is in use and belongs to this form.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As Object, e As System.EventArgs)

        If ProjectWideVariables.bDataLoggerCapturesData = True Then

            Dim iDLChannel As Integer

            ' Reads are not deduplicated across channels. Two supply channels in use queue FSP050
            ' twice in the same call, and a Controller1 channel plus a Controller2 channel each
            ' queue FSP092.
            For iDLChannel = 1 To 20

                ' Ownership is a substring test: the channel's stored form name must occur in
                ' Me.Name. Visual Basic's And evaluates both operands, so the Contains call runs
                ' even for channels that are not in use.
                If FriendGlobal_strctDataLogger(iDLChannel).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(iDLChannel).sDLChannelInUseByThisForm) Then

                    ' The branches are tried in order and only the first match sends reads.
                    ' "Controller1 ActualValue" skips the ActualValue branch, as it names a
                    ' controller, and lands in the Controller 1 branch. A name that matches none, such as "AdderSumOut", sends
                    ' no read of its own; FSP092 is read only from the controller branches.
                    If InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "supply") > 0 Then

                        ' Hier wird nur das Auslesekommando gesendet, die Auswertung erfolgt ereignisabhängig - siehe in USB_EventFunctions_Datatransfer
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")  ' ' ' Supplies Monitoring

                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Temperature") > 0 Then
                        ' Temperatures
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")  ' ' ' Temperatures


                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "ActualValue") > 0 And InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Controller") = 0 Then
                        ' ActualValue A & B
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")
                        ' One branch serves both ActualValue A and ActualValue B, so either name
                        ' queues both reads.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")

                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Controller1") > 0 Then
                        ' Controller 1
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")  ' ' ' Controller 1 Set value
                        ' Each Controller1 channel queues five reads in this order, whichever of
                        ' the six Controller1 entries it names.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                    ElseIf InStr(FriendGlobal_strctDataLogger(iDLChannel).sDLCurrentChannelName, "Controller2") > 0 Then
                        ' Controller 2
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                        ' Same five-read pattern using the FSP081, 082, 087, 086 and 092
                        ' parameters.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                    End If

                End If

            Next

        End If



    End Sub

#End Region

End Class
End Namespace
