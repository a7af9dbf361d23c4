' Builds and queues the parameter requests for the controller-configuration, DAC and data-logger
' parts of this form. Each request goes through mod_Events_WriteIntoUSBSendBuffer as an "RD" or
' "WR" naming an FSP parameter, with a payload string assembled from the form's child controls.
' SendControllerConfTabParameters is the full send: it chains the per-block writes, and the
' difference-multiplier and DAC button handlers it calls can also be clicked on their own. Start_
' and StopAndWrite_BuildChecksumOverAllWRParameterData bracket a batch of writes through a shared
' global flag and accumulator. Leave handlers reformat typed values once the form is loaded, and
' the expert-mode switch enables or greys out the optional signal path.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_7_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Queues every controller-tab parameter as a sequence of "WR" requests, in a fixed order:
    ''' slope limiter, difference multipliers, input multiplexer, both PI controllers, adder,
    ''' comparators, static values, then the DAC block. It reads only the current state of the child
    ''' controls and keeps no state of its own, so it can be repeated. When used for a checksummed
    ''' batch, it belongs between Start_BuildChecksumOverAllWRParameterData and
    ''' StopAndWrite_BuildChecksumOverAllWRParameterData.
    ''' </summary>
    Private Sub SendControllerConfTabParameters()
        Dim lValue7 As Long = 0
        Dim sValue As String = ""

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter", SlopeLimiterControl.f_sFSPxx_SlopeLimiter_Settings())
        ' Calls the button handler directly, so the FSP061 write is part of the full send and is
        ' also available from its own button.
        Call WriteDifferenceMultiplierSettingsIntoMFURAM_Click()

        'Addierer Config
        lValue7 = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput) + _
                  mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput) + _
                  mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput) + _
                  mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' The leading two-wide field holds the inversion flags built just above at bit positions 0
        ' to 3. The mux indices then follow in reverse of that bit order (ActualValue2, SetValue2,
        ' ActualValue1, SetValue1). Keep both orders in step if a multiplexer is added or moved.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lValue7, 2) + _
                                   MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue() + MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue() + _
                                   MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue() + MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue())
        'Controller1
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        ' Each controller sends four blocks (limits, PI settings, I-part comparator, P2
        ' comparator). Controller1 uses FSP073 to FSP078 and Controller2 the matching FSP083 to
        ' FSP088, so a new block must be added to both.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)

        'Controller2
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)
        ' Same four payload getters as for Controller1, read from PiControllerControl2.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)

        ' The selected index of each P2 comparator input is zero-based and sent as index + 1, one
        ' digit wide, with Controller2 first. For example, Controller1 at index 2 and Controller2
        ' at index 0 give the digits 1 then 3.
        sValue = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1) + _
                 mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        ' FSP097 therefore carries both controllers' P2 comparator input selections in a single
        ' two-digit payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", sValue)

        'Adderstufe mit Limitierung
        lValue7 = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput) + _
                  mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput) + _
                  mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput) + _
                  mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)
        ' Same layout as FSP070: the inversion flags at bits 0 to 3 come first, then the mux
        ' indices from Adder2Summand2 back to Adder1Summand1.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lValue7, 2) + _
                                   muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue() + muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue() + _
                                   muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue() + muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue())
        ' Adder2's 24-bit min/max pair comes before the first adder's, again the higher-numbered
        ' block first.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits + mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits)

        'Komparatoren konfigurieren
        lValue7 = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive) + _
                  mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive) + _
                  mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated) + _
                  mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated) + _
                  mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive) + _
                  mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive) + _
                  mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated) + _
                  mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive) + _
                  mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        ' Only bits 0, 1, 3, 5, 7, 8, 10, 11 and 12 are built here; bits 2, 4, 6 and 9 always go
        ' out as zero. With every flag set the sum is 7595, which fits the width of 4.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(lValue7, 4))

        ' The comparator limits follow the FSP095 enable word, so each threshold is sent
        ' regardless of whether its enable bit is set.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)
        ' FSP102 and FSP103 share a name suffix but come from different controllers: Controller1's
        ' static-value thresholds go to FSP102 and Controller2's to FSP103.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)

        'Stellwert fur den IGBT-Treiber
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)
        ' ERLControl supplies both the enable bit 10 in FSP095 and this limit payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)

        'Current_Compartor_Configword - The CompOut1 & CompOut2 of the LDC1_CPLD/DDM3_SPLD are connected
        'to the related current compartors of the PS1 power supply.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP108_Current_Compartor_Configword", LevelDetectorControl.f_sFSPxxx_ComparatorLimits)

        'Write all DAC-config values into the Ram
        Call btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()

    End Sub

    ''' <summary>
    ''' Sends the TFT settings (FSP114) before the configuration (FSP116), both through the scope
    ''' user control's own write methods.
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        UserControl_MFUintScope.FSP114_WriteTFTSettings()
        UserControl_MFUintScope.FSP116_WriteConfiguration()
    End Sub

    ''' <summary>
    ''' Takes no sender or event arguments, so SendControllerConfTabParameters can call it directly.
    ''' The three multiplier values are joined from control 3 down to control 1, matching the
    ''' reverse ordering used by the other multi-block payloads.
    ''' </summary>
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", _
                                   DifferenceMultiplierControl3.f_sMultiplierAsHexValue + _
                                   DifferenceMultiplierControl2.f_sMultiplierAsHexValue + _
                                   DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
    End Sub

    ''' <summary>
    ''' Scales by 2^20 and lets CLng round to the nearest whole number, with ties going to the even
    ''' value. For example, 1.0 gives 1048576 and 0.5 gives 524288.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long
        'Convert DCCT correction factor to hex-Factor
        CalculateDCCTCorrectionFactorForParameters = CLng(DCCT_Factor * 2 ^ 20)
    End Function

    ''' <summary>
    ''' Zeroes the global accumulator, passes False for bit 7 of FSP013, and only then raises
    ''' FriendGlobal_bBuildChecksum. It must run before the writes that the checksum is meant to
    ''' cover, and StopAndWrite_BuildChecksumOverAllWRParameterData must follow to send the result.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        'Defining checksum for current state of all fps_Parameters as base-valued for following communication

        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0

        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False) ' <- Base value for sending a parameter request

        FriendGlobal_bBuildChecksum = True
    End Sub

    ''' <summary>
    ''' Clears the flag first, before the FSP013 bit-7 call and the FSP058 write, so the accumulator
    ''' value sent in FSP058 is the one reached when the flag dropped. The width of 6 carries the
    ''' accumulator as a 24-bit field.
    ''' </summary>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        FriendGlobal_bBuildChecksum = False

        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True) ' <- Base value for sending a parameter request
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
    End Sub

    ''' <summary>
    ''' Builds the inversion flags for the four DAC multiplexers at bits 0 to 3 and sends them with
    ''' the mux indices in FSP110. It then sends gain and offset for all four DACs in FSP111. Both
    ''' payloads list DAC4 first and DAC1 last.
    ''' </summary>
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        Dim lValue As Long = 0

        lValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput) + _
                 mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput) + _
                 mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput) + _
                 mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lValue, 2) + _
                                   MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() + MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() + _
                                   MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() + MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)
        ' Each gain is scaled by 2^22 before conversion; a gain of 1.0 becomes 4194304, which fits
        ' the width of 6. Each offset uses the same ±11 range and constants as the set-value
        ' writes. Text is read straight from the boxes, so the Leave handlers' range check has
        ' only happened if focus left the box.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP111_DACGain_Offset", mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 2 ^ 22, 6) + _
                                                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) + _
                                                                        mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 2 ^ 22, 6) + _
                                                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) + _
                                                                        mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 2 ^ 22, 6) + _
                                                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09) + _
                                                                        mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 2 ^ 22, 6) + _
                                                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub


    ''' <summary>
    ''' Shared Leave handler for the four gain boxes. Dropping the first four characters of the
    ''' control name gives the label used in messages; for example, "tbo_DACGain_1" becomes
    ''' "DACGain_1".
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DACGain_1.Leave, tbo_DACGain_2.Leave, tbo_DACGain_3.Leave, tbo_DACGain_4.Leave
        Dim tbo_DACx_Gain_Name As TextBox
        Dim sName As String

        tbo_DACx_Gain_Name = CType(sender, TextBox)
        sName = Strings.Right(tbo_DACx_Gain_Name.Name, Len(tbo_DACx_Gain_Name.Name) - 4)

        ' Skipped while the form is still loading, so text set during initialisation is not
        ' checked or reformatted. Afterwards the text is replaced with the result checked against
        ' the gain limits and formatted to four decimals.
        If bFormCompletelyLoaded Then tbo_DACx_Gain_Name.Text = mod_Strings_CheckAndFormatValue(tbo_DACx_Gain_Name.Text, cdMaxDACGainValue, cdMinDACGainValue, _
                                          "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
    End Sub


    ''' <summary>
    ''' Same scheme as the gain handler but against the offset limits; "tbo_DACOffset_3" yields the
    ''' label "DACOffset_3".
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_4.Leave
        Dim tbo_DACx_Offset_Name As TextBox
        Dim sName As String

        tbo_DACx_Offset_Name = CType(sender, TextBox)
        sName = Strings.Right(tbo_DACx_Offset_Name.Name, Len(tbo_DACx_Offset_Name.Name) - 4)

        If bFormCompletelyLoaded Then tbo_DACx_Offset_Name.Text = mod_Strings_CheckAndFormatValue(tbo_DACx_Offset_Name.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, _
                                          "The " & sName & " value must not", "", "0.0000", "DAC " & sName, False)
    End Sub

    ''' <summary>
    ''' Sends set value A at once as FSP030, using the same ±11 range that the Leave handler
    ''' enforces on the text box. B, C and D below follow the same pattern with FSP031 to FSP033.
    ''' </summary>
    Private Sub ControllerSendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    Private Sub ControllerSendSetValueD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text), 6, 11.0, -11.0, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Shared Leave handler for the four set-value boxes. The limits ±11.0 and unit "V" match the
    ''' range passed to mod_Convert_DoubleToHexString in the send handlers, and the values are
    ''' formatted to two decimals. The name is trimmed as elsewhere, so "tbo_ControllerSetValueA"
    ''' becomes "ControllerSetValueA".
    ''' </summary>
    Private Sub ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave, tbo_ControllerSetValueC.Leave, tbo_ControllerSetValueD.Leave
        Dim tbo_ControllerSetValue_Name As TextBox
        Dim sName As String

        tbo_ControllerSetValue_Name = CType(sender, TextBox)
        sName = Strings.Right(tbo_ControllerSetValue_Name.Name, Len(tbo_ControllerSetValue_Name.Name) - 4)

        If bFormCompletelyLoaded Then tbo_ControllerSetValue_Name.Text = mod_Strings_CheckAndFormatValue(tbo_ControllerSetValue_Name.Text, 11.0, -11.0, _
                                                  "The set value must not", "V", "0.00", sName, False)
    End Sub

    ''' <summary>
    ''' Delegates to ControllerConfig_ExpertModeCheck so the same update can be applied without a
    ''' checkbox event.
    ''' </summary>
    Private Sub chb_ControllerConfig_ExpertMode_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chb_ControllerConfig_ExpertMode.CheckedChanged
        ControllerConfig_ExpertModeCheck()
    End Sub

    ''' <summary>
    ''' Checked enables the level detector, difference multiplier 3 and the actual-value labels, and
    ''' paints the path labels black. Unchecked paints them dark gray and, before disabling,
    ''' switches off live view, collapses both controls and deactivates the level detector.
    ''' Re-checking does not turn any of those back on; it only re-enables the controls.
    ''' </summary>
    Private Sub ControllerConfig_ExpertModeCheck()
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
            lbl_CurrentLevelDetectorOutput_1.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_2.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_3.BackColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_4.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_5.ForeColor = System.Drawing.Color.DarkGray
            lbl_CurrentLevelDetectorOutput_6.BackColor = System.Drawing.Color.DarkGray
            lbl_SwitchInput2_1.BackColor = System.Drawing.Color.DarkGray
            lbl_SwitchInput2_2.BackColor = System.Drawing.Color.DarkGray
            LevelDetectorControl.Enabled = False
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = System.Drawing.Color.DarkGray
            DifferenceMultiplierControl3.Enabled = False
            ' The live-view flag and the expand call run while the control still exists in its
            ' disabled state, so its display stops updating along with the disable.
            DifferenceMultiplierControl3.pbLiveViewEnabled = False
            DifferenceMultiplierControl3.chk_ExpandControl_DoWork()
            ' The deactivation is set before collapsing, so a later
            ' LevelDetectorControl.f_sFSPxxx_ComparatorLimits read for FSP108 reflects the
            ' inactive state.
            LevelDetectorControl.pbLevelDetectorActivated = False
            LevelDetectorControl.pbchk_ExpandControl = False
            LevelDetectorControl.pbLiveViewEnabled = False
            LevelDetectorControl.chk_ExpandControl_DoWork()
            LevelDetectorControl.Enabled = False
            ' Resets the adder-summand switch graphic to its right-active image whenever expert
            ' mode is left.
            lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25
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

    ''' <summary>
    ''' Walks power supplies 1 to 11 and modules 1 to 8. For each slot whose PCA module type number
    ''' is nonzero, it appends six digits: supply (1), module (1), class (2) and subclass (2). Empty
    ''' slots add nothing, so with no modules configured the result is an empty string. For example,
    ''' supply 3 module 2 starts its entry with the digits 3 and 2.
    ''' </summary>
    Private Function CalcHWConfigVerification() As String
        Dim sHWConfigVerification As String

        sHWConfigVerification = ""

        For PowerSupplyNrx As Short = 1 To 11
            For ModuleNrx As Short = 1 To 8
                If FriendGlobal_strctModuleInfo(PowerSupplyNrx, ModuleNrx).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                    sHWConfigVerification = sHWConfigVerification + mod_Convert_LongToHexString(PowerSupplyNrx, 1) + mod_Convert_LongToHexString(ModuleNrx, 1) + _
                                    mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(PowerSupplyNrx, ModuleNrx).MinRequirementsForPCA.iModuleClass, 2) + _
                                    mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(PowerSupplyNrx, ModuleNrx).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next ModuleNrx
        Next PowerSupplyNrx

        CalcHWConfigVerification = sHWConfigVerification
    End Function

    ''' <summary>
    ''' Selecting the remote-control tab queues a read of FSP013, so the tab's view is refreshed
    ''' from the module each time it is opened.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")
    End Sub

    ''' <summary>
    ''' Index 0 is "Disabled" and 27 entries follow in total. The wording matters because
    ''' DataLogger_RecordData decides which FSP parameters to read by case-sensitive substring
    ''' search in the chosen channel name. Renaming an entry, such as dropping "supply" or
    ''' "Temperature", changes which reads it triggers.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim sl_ChannelList As System.Collections.Generic.List(Of String)

        sl_ChannelList = New System.Collections.Generic.List(Of String)
        sl_ChannelList.Clear()
        sl_ChannelList.Add("Disabled")
        sl_ChannelList.Add("Temperature environment")
        sl_ChannelList.Add("Temperature DCDC conv.")
        sl_ChannelList.Add("Temperature regulator")
        sl_ChannelList.Add("+1,2V supply")
        sl_ChannelList.Add("+2,5V supply")
        sl_ChannelList.Add("+3,3V supply")
        sl_ChannelList.Add("+5,0V supply")
        sl_ChannelList.Add("+12,0V supply")
        sl_ChannelList.Add("-12,0V supply")
        sl_ChannelList.Add("PAD1 supply")
        sl_ChannelList.Add("PAD2 supply")

        sl_ChannelList.Add("ActualValue A")
        sl_ChannelList.Add("ActualValue B ")

        sl_ChannelList.Add("Controller1 SetValue")
        sl_ChannelList.Add("Controller1 ActualValue ")
        sl_ChannelList.Add("Controller1 SetValueDeviation")
        sl_ChannelList.Add("Controller1 P_Output")
        sl_ChannelList.Add("Controller1 I_Output")
        sl_ChannelList.Add("Controller1 PI_Output")

        sl_ChannelList.Add("Controller2 SetValue")
        sl_ChannelList.Add("Controller2 ActualValue")
        sl_ChannelList.Add("Controller2 SetValueDeviation")
        sl_ChannelList.Add("Controller2 P_Output")
        sl_ChannelList.Add("Controller2 I_Output")
        sl_ChannelList.Add("Controller2 PI_Output")

        sl_ChannelList.Add("AdderSumOut")

        UserControl_DataLogger.plstDataLoggerEntrys = sl_ChannelList
    End Sub


    ''' <summary>
    ''' Does nothing unless ProjectWideVariables.bDataLoggerCapturesData is set. Otherwise it scans
    ''' channels 1 to 20 and, for each channel that is in use and owned by a form whose name
    ''' contains the stored owner string, queues the reads for that channel's signal group. Reads
    ''' are queued per channel, so two channels in the same group request the same parameters twice.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As Object, e As System.EventArgs)
        If ProjectWideVariables.bDataLoggerCapturesData Then
            For ChannelNr As Integer = 1 To 20
                If FriendGlobal_strctDataLogger(ChannelNr).bDLChannelInUse And _
                   Me.Name.Contains(FriendGlobal_strctDataLogger(ChannelNr).sDLChannelInUseByThisForm) Then
                    ' The order of the ElseIf tests decides the group. "PAD1 supply" matches
                    ' "supply" here.
                    If InStr(FriendGlobal_strctDataLogger(ChannelNr).sDLCurrentChannelName, "supply", vbBinaryCompare) > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(ChannelNr).sDLCurrentChannelName, "Temperature", vbBinaryCompare) > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(ChannelNr).sDLCurrentChannelName, "ActualValue", vbBinaryCompare) > 0 And InStr(FriendGlobal_strctDataLogger(ChannelNr).sDLCurrentChannelName, "Controller", vbBinaryCompare) = 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(ChannelNr).sDLCurrentChannelName, "Controller1", vbBinaryCompare) > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                    ElseIf InStr(FriendGlobal_strctDataLogger(ChannelNr).sDLCurrentChannelName, "Controller2", vbBinaryCompare) > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                    End If
                End If
            Next ChannelNr
        End If
    End Sub


End Class
End Namespace
