' Builds and queues "WR" write requests for the MFU controller configuration blocks into the USB
' send buffer, and keeps the form's DAC fields and the embedded internal-scope control in step
' with the DAC multiplexer choices. SendControllerConfTabParameters queues FSP060 to FSP106 in a
' fixed order and then hands over to the FSP110 DAC sender, which raises an event carrying the DAC
' offset and gain strings and refreshes the scope's channel labels. The checksum pair shares a
' global flag and a global sum: Start zeroes the sum and sets the flag, and Stop clears the flag
' and queues the sum's value as FSP058. While the convenient DAC form is open, the DAC text boxes
' are locked, and its value-changed and close events write back and resend. Leave handlers check
' and reformat input only once bFormCompletelyLoaded is set.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_LWL_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters
#Region "sends whole FSPs"
    ''' <summary>
    ''' Sends the controller configuration FSPs (FSP060 to FSP110)
    ''' </summary>
    ''' <param name="b">Passed on with the DAC offset and gain values</param>
    Private Sub SendControllerConfTabParameters(ByVal b As Boolean)
        ' Reused for each bit mask below; Nothing gives a Long of 0, and every mask is fully
        ' reassigned before it is sent.
        Dim lTemp As Long = Nothing
        Dim sDataTemp As String = String.Empty
        'SLC1
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings))
        'DMC1,DMC2,MFU9
        btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click()
        'Defined USI
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP067_DefinedUSI", mod_Functions_CheckDefinedUSI))
        'mux_MFU_MuxControlSetValue1,mux_MFU_MuxControlActualValue1,mux_MFU_MuxControlSetValue2,mux_MFU_MuxControlActualValue2
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput) +
                mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput) +
                mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput) +
                mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' Payload is the mask as two hex digits followed by the four mux indices in reverse order,
        ' ActualValue2 first and SetValue1 last, so SetValue1 takes the rightmost position; the
        ' invert bits use positions 0 to 3 in the opposite order, SetValue1 at bit 0.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP070_Controller_InputSourceSelectionMultiplexer",
                                                       mod_Convert_LongToHexString(lTemp, 2) &
                                                       MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue &
                                                       MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue &
                                                       MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue &
                                                       MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue))
        'mze_MFU_PiControllerControl1OutputLimiter, mze_MFU_PiControllerControl1PiSettings , set_mze_1_0_PiControl_1_I_DisableThresh , set_mze_1_0_PiControl_1_P2_EnableThresh 
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits))
        ' Controller 1 takes up four consecutive requests, FSP073, FSP074, FSP075 and FSP078, each
        ' filled from a different formatted property of the same PI control; controller 2 repeats
        ' the pattern at FSP083 to FSP088.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds))
        'SLC2
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings))

        'mze_MFU_PiControllerControl2OutputLimiter, mze_MFU_PiControllerControl2PiSettings, set_mze_1_0_PiControl_2_I_DisableThresh , set_mze_1_0_PiControl_2_P2_EnableThresh 
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits))
        ' Same four-block layout as controller 1, read from PiControllerControl2.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds))
        'mux_MFU_ADDER_1_Summand_1, mux_MFU_ADDER_1_Summand_2
        lTemp = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput) +
                mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        ' Same layout as FSP070 with two sources: mask (bits 0 and 1) as two hex digits, then
        ' Summand2's index, then Summand1's index in the rightmost place.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP090_AdderSourceSelectionMultiplexer",
                                                       mod_Convert_LongToHexString(lTemp, 2) &
                                                       muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue &
                                                       muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue))
        'mmc_ADDER_1
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP091_AdderLimits", mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits))
        'Comparator control bits,var_MFU_Controller_1_Selection, var_MFU_Controller_2_Selection
        lTemp = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive) +
                mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive) +
                mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated) +
                mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated) +
                mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive) +
                mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive) +
                mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated) +
                mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive) +
                mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        ' Mask goes out as four hex digits because bits run up to 12; bit positions 2, 4, 6 and 9
        ' get no contribution here, and controller 1 uses bits 0, 1 and 11 while controller 2 uses
        ' 7, 8 and 12.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP095_ComparatorControl", mod_Convert_LongToHexString(lTemp, 4)))
        'mux_MFU_Controller_1_P2_Enable_Comparator_CompareSignal_Selection, mux_MFU_Controller_2_P2_Enable_Comparator_CompareSignal_Selection
        sDataTemp = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        ' Controller 1's digit is appended last, so it ends up rightmost, matching the
        ' right-to-left order used by the mux payloads above.
        sDataTemp = sDataTemp & mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP097_SelValue2CompP2Comp", sDataTemp))
        'Controller_1_GainDifference
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP098_Selectable_KikP1", PiControllerControl1.f_sPI_Controller_CoeffSel))

        ' The four thresholds must rise strictly, so two equal values fail too. On failure FSP060
        ' to FSP098 are already queued, but FSP099 and everything after it (FSP100 to FSP106 and
        ' the FSP110 DAC step) are skipped until the user corrects the values and writes again.
        If PiControllerControl1.pdCoeffSel_comp1_OnThr < PiControllerControl1.pdCoeffSel_comp2_OnThr And
                PiControllerControl1.pdCoeffSel_comp2_OnThr < PiControllerControl1.pdCoeffSel_comp3_OnThr And
                PiControllerControl1.pdCoeffSel_comp3_OnThr < PiControllerControl1.pdCoeffSel_comp4_OnThr Then
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP099_Selectable_KikP1Thresholds", PiControllerControl1.f_sPI_Controller_CoeffSelThrs))
        Else
            ' The warning names the rule the user has to fix before resending.
            ShowMessage.ShowMessage.ShowMsg("Please check if |OnThr1|<|OnThr2|<|OnThr3|<|OnThr4| and write the parameters again", ShowMessage.ShowMsgImage.Warning, "WRONG CoefficientsSelector thresholds", "Microsoft Sans Serif", 8)
            Exit Sub
        End If


        'V5V6ComparatorControl
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits))
        'DegaussTreshholdComparatorControl
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits))

        'StaticValueCompare
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds))
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds))
        'UStaticValueControl
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value))
        'ERLControl
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits))


        ' The DAC multiplexer and offset/gain step runs last, and only when the threshold check
        ' above passed; b is passed on unchanged inside the event arguments.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(b)
    End Sub

    ''' <summary>
    ''' Scope settings are sent separately from the controller blocks; the scope control queues
    ''' FSP114 before FSP116.
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        'FSP114 FSP116
        UserControl_MFUintScope_4ch.fFSP114_WriteTFTSettings()
        ' Runs after FSP114 because the two calls are made in sequence from here.
        UserControl_MFUintScope_4ch.fFSP116_WriteConfiguration()
    End Sub
#End Region


    ''' <summary>
    ''' Declared without parameters so SendControllerConfTabParameters can call it directly as well
    ''' as through the button. Payload is "0000" followed by multiplier 2 and then multiplier 1, so
    ''' multiplier 1 is rightmost.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Click
        'DMC1,DMC2,MFU9
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP061_DifferenceCalculatorMultiplier", "0000" & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue))
    End Sub

#Region "Build checksum"
    ''' <summary>
    ''' Sum reset and the FSP013 bit-7 call (with False) both happen before the flag is set, so they
    ''' happen while checksum building is still off; must be paired with
    ''' StopAndWrite_BuildChecksumOverAllWRParameterData.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        ' Nothing zeroes the shared Long sum.
        FriendGlobal_lBuildChecksumOverAllWRParameterData = Nothing
        mod_General_FSP_BitManipulation(0, Nothing, "FSP013_PeripheralConfig", 7, False)
        FriendGlobal_bBuildChecksum = True
    End Sub

    ''' <summary>
    ''' The flag is cleared first, so the FSP013 bit-7 call (now with True) and the FSP058 request
    ''' itself are made with checksum building off.
    ''' </summary>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        FriendGlobal_bBuildChecksum = False
        mod_General_FSP_BitManipulation(0, Nothing, "FSP013_PeripheralConfig", 7, True)
        ' The shared sum is sent as six hex digits.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6)))
    End Sub
#End Region


#Region "TabUserScopeFormMFU"
    ''' <summary>
    ''' Used by the controller send path, by the DAC write button and by the convenient DAC form
    ''' events, so all three produce the same FSP110 payload and the same offset/gain event.
    ''' </summary>
    Private Sub SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(ByVal b As Boolean)
        ' Holds the DAC invert mask; Nothing starts it at 0.
        Dim lTemp As Long = Nothing
        'mux_MFU_MuxControlDAC1,mux_MFU_MuxControlDAC2,mux_MFU_MuxControlDAC3,mux_MFU_MuxControlDAC4
        lTemp = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput) +
                mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput) +
                mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput) +
                mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' Mask as two hex digits, then DAC4's index down to DAC1's index, so DAC1 is rightmost
        ' while its invert flag sits at bit 0.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTemp, 2) &
                                        MuxControlDAC4.f_sMuxSelectedIndexAsHexValue &
                                        MuxControlDAC3.f_sMuxSelectedIndexAsHexValue &
                                        MuxControlDAC2.f_sMuxSelectedIndexAsHexValue &
                                        MuxControlDAC1.f_sMuxSelectedIndexAsHexValue))
        'FSP111 FSP112 FSP113 FSP115
        Send_DAC_OffsetAndGain_To_frm_TFT(b)

        ' Runs after sending so the scope labels show the values just written and the "changed"
        ' marks from MuxControlDACx_Leave are cleared.
        Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope()
    End Sub

    ''' <summary>
    ''' Builds the eight strings and raises the event for the TFT form rather than queuing FSP
    ''' requests here.
    ''' </summary>
    Private Sub Send_DAC_OffsetAndGain_To_frm_TFT(ByVal b As Boolean)
        ' Order is offsets for channels 4 down to 1, then gains 4 down to 1, the reverse of the
        ' 1-to-4 order used when filling the convenient DAC form.
        Dim lstDAC_OffsetGainValues As New List(Of String)

        lstDAC_OffsetGainValues.Add(tbo_DACOffset_4.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACOffset_3.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACOffset_2.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACOffset_1.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_4.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_3.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_2.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_1.Text)

        ' The text is passed as it stands in the boxes, so it carries the four-decimal format set
        ' by the Leave and convenient-form handlers.
        mod_Events_Send_DAC_OffsetAndGain_To_frm_TFT(Me, New MyFrmMFUtoFrmTFTEventArgs(lstDAC_OffsetGainValues, b))
    End Sub


    ''' <summary>
    ''' Always requests the send with True, unlike the controller-tab path, which passes on its
    ''' caller's flag.
    ''' </summary>
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click(sender As Object, e As EventArgs) Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True)
    End Sub

    ''' <summary>
    ''' One handler serves all four gain boxes; the sender decides which box is checked.
    ''' </summary>
    Private Sub tbo_DACGain_x_Leave(sender As Object, e As EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        Dim tbo As TextBox = CType(sender, TextBox)
        ' Drops the four-character prefix to get a readable name. Example: "tbo_DACGain_3" has 13
        ' characters, keeping the right 9 gives "DACGain_3".
        Dim sTboName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
        ' Checked and reformatted only after the form has loaded, so values filled in during load
        ' are left as they are. Gain range is cdMinDACGainValue to cdMaxDACGainValue, shown with four decimals.
        If bFormCompletelyLoaded Then tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & sTboName & " value must not", "", "0.0000", "DAC " & sTboName, False)
    End Sub

    Private Sub tbo_DACOffset_x_Leave(sender As Object, e As EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        ' Shared by all four offset boxes, the same pattern as the gain handler.
        Dim tbo As TextBox = CType(sender, TextBox)
        ' Same prefix removal as the gain handler, giving for example "DACOffset_2".
        Dim sTboName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
        ' Offset range is cdMinDACOffsetValue to cdMaxDACOffsetValue, shown with four decimals.
        If bFormCompletelyLoaded Then tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & sTboName & " value must not", "", "0.0000", "DAC " & sTboName, False)
    End Sub

    ''' <summary>
    ''' Marks a DAC channel as changed but unsent on the scope control when its multiplexer
    ''' selection differs from the last value remembered for that channel.
    ''' </summary>
    Private Sub MuxControlDACx_Leave(sender As Object, e As EventArgs) Handles MuxControlDAC3.Leave, MuxControlDAC2.Leave, MuxControlDAC4.Leave, MuxControlDAC1.Leave
        Dim muxc As MuxControl = CType(sender, MuxControl)
        ' The last character of the control name is the channel number, so this works only while
        ' names end in a single digit 1 to 4.
        Dim sChannelNumber As String = Microsoft.VisualBasic.Right(muxc.Name, 1)

        If bFormCompletelyLoaded Then
            ' The digit minus one indexes iMuxControlDACx_Previous; for DAC3 the index is 2.
            If Not iMuxControlDACx_Previous(Convert.ToInt32(sChannelNumber) - 1) = muxc.piMuxSelectedIndex Then
                ' Storing the new index means leaving again without a new choice does not flag the
                ' channel a second time.
                iMuxControlDACx_Previous(Convert.ToInt32(sChannelNumber) - 1) = muxc.piMuxSelectedIndex
                ' The label is found by a built name such as "lbl_CH3_Selected" in the scope
                ' control's Controls collection, so renaming those labels breaks this lookup.
                DirectCast(UserControl_MFUintScope_4ch.Controls("lbl_CH" & sChannelNumber & "_Selected"), Label).BackColor = ProjectWideConstants.cColorBackChanged
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = Color.Red
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Caution:" & vbNewLine & "Write the DAC configuration into the MFU to take over the channels set there for the internal oscilloscope."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the neutral info text and gray backgrounds, which undoes the red warning and
    ''' changed colors set in MuxControlDACx_Leave. The remembered indices in
    ''' iMuxControlDACx_Previous are not touched here.
    ''' </summary>
    Public Sub Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope() 'used in Userform MFUintScop Tab MfuConfig
        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = SystemColors.ControlDarkDark
        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Info:" & vbNewLine & "The DAC output sources are used as scope input sources. Please select them on 'Controller configuration' tab."

        UserControl_MFUintScope_4ch.lbl_CH1_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.BackColor = ProjectWideConstants.cColorBackGray
        ' The label text is shortened from the DAC multiplexer's selected item so it fits the
        ' label.
        UserControl_MFUintScope_4ch.lbl_CH1_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH1_Selected, MuxControlDAC1.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH2_Selected, MuxControlDAC2.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH3_Selected, MuxControlDAC3.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH4_Selected, MuxControlDAC4.psMuxSelectedItem)
        'Scope Analog Channel 3 Delta-I-Band Aktive
        If MuxControlDAC3.psMuxSelectedItem = "Controller_1_Difference" Or MuxControlDAC3.psMuxSelectedItem = "Controller_2_Difference" Then
            'Is enabled with ch3
            UserControl_MFUintScope_4ch.chk_Delta_I_AverrageActive.Enabled = True
            ' The delta-I slider and band check box are only usable while channel 3 shows a
            ' controller difference signal.
            UserControl_MFUintScope_4ch.tba_Delta_I_AverrageValueSlider.Enabled = True
            UserControl_MFUintScope_4ch.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Enabled = True
            ' The scope control is told whether channel 3 carries a difference signal, alongside
            ' enabling its controls.
            UserControl_MFUintScope_4ch.pbDeltaOnCh3 = True
        Else
            'For other settings set it disabled
            UserControl_MFUintScope_4ch.chk_Delta_I_AverrageActive.Enabled = False
            ' Disabled together with the average check box, so none of the delta-I controls stay
            ' usable for other channel-3 sources.
            UserControl_MFUintScope_4ch.tba_Delta_I_AverrageValueSlider.Enabled = False
            UserControl_MFUintScope_4ch.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Enabled = False
            ' Cleared so the scope control no longer treats channel 3 as a difference signal.
            UserControl_MFUintScope_4ch.pbDeltaOnCh3 = False
        End If
        'Digital Scope Activeation Status
        If MuxControlDAC4.psMuxSelectedItem = "Controller_Status_Bits" Then
            'When channel 4 shows the status bits of the controller, then enable the digital channels
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_1_Active.Enabled = True
            ' All four digital channels are enabled together, with their offset boxes and
            ' multiplexer combos.
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_2_Active.Enabled = True
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_3_Active.Enabled = True
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_4_Active.Enabled = True
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_1_Offset.Enabled = True
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_2_Offset.Enabled = True
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_3_Offset.Enabled = True
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_4_Offset.Enabled = True
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_1_Mux.Enabled = True
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_2_Mux.Enabled = True
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_3_Mux.Enabled = True
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_4_Mux.Enabled = True
            ' The info label explaining the block is hidden while the digital channels are usable.
            UserControl_MFUintScope_4ch.lbl_Info_DigitalChannels.Visible = False
        Else
            'Uncheck and block the digital channels
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_1_Active.Checked = False
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_2_Active.Checked = False
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_3_Active.Checked = False
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_4_Active.Checked = False
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_1_Active.Enabled = False
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_2_Active.Enabled = False
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_3_Active.Enabled = False
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_4_Active.Enabled = False
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_1_Offset.Enabled = False
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_2_Offset.Enabled = False
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_3_Offset.Enabled = False
            UserControl_MFUintScope_4ch.tbo_ScopeDigitalChannel_4_Offset.Enabled = False
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_1_Mux.Enabled = False
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_2_Mux.Enabled = False
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_3_Mux.Enabled = False
            UserControl_MFUintScope_4ch.cbo_ScopeDigitalChannel_4_Mux.Enabled = False
            ' The info label is shown again whenever channel 4 is not the status-bit source.
            UserControl_MFUintScope_4ch.lbl_Info_DigitalChannels.Visible = True
        End If
    End Sub
#End Region

#Region "Tab ControllerConfiguration"
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        ' Set value A is converted from text to a double and then to hex with the same conversion
        ' arguments as set value B; the -11 and 11 arguments match the limits used by the Leave
        ' handler.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 0.000000005122274161577754)))
    End Sub

    Private Sub btn_ControllerConfiguration_SendSetValueB_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        ' Same conversion as FSP030, only the source box and the FSP name differ.
        mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", Nothing, Nothing, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 0.000000005122274161577754)))
    End Sub

    ''' <summary>
    ''' Serves both set value boxes; the sender picks the box.
    ''' </summary>
    Private Sub tbo_ControllerSetValueX_Leave(sender As Object, e As EventArgs) Handles tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave
        Dim tbo As TextBox = CType(sender, TextBox)
        ' The prefix is removed as in the DAC handlers, giving for example "ControllerSetValueA"
        ' as the message title.
        Dim sTboName As String = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
        ' Range is -11 to 11 with unit "V" and two decimals; checked only after load so values
        ' filled in during load are kept as they are.
        If bFormCompletelyLoaded Then tbo.Text = mod_Strings_CheckAndFormatValue(tbo.Text, 11, -11, "The set value must not", "V", "0.00", sTboName, False)
    End Sub

    ''' <summary>
    ''' Returns six hex digits per populated module entry: slot (1 digit), position (1), module
    ''' class (2) and subclass (2), concatenated in slot-then-position order. Entries with type
    ''' number 0 are skipped, so with none populated the result is an empty string.
    ''' </summary>
    Private Function CalcHWConfigVerification() As String
        'From ModuleInfo file
        Dim xstrHwConfigVerification As String = String.Empty

        ' Slot 11 still fits in one hex digit ("B"), and position 8 likewise.
        For a1 As Integer = 1 To 11 Step 1
            For a2 As Integer = 1 To 8 Step 1
                'Add slot, module class and module subclass of each module with a type number set
                If Not FriendGlobal_strctModuleInfo(a1, a2).MinRequirementsForPCA.iPCAModuleTypeNumber = 0 Then
                    ' Example: slot 3, position 2, class 5, subclass 1 adds "320501".
                    xstrHwConfigVerification = xstrHwConfigVerification & mod_Convert_LongToHexString(a1, 1) & mod_Convert_LongToHexString(a2, 1) & _
                            mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(a1, a2).MinRequirementsForPCA.iModuleClass, 2) & _
                            mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(a1, a2).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next
        Next
        ' An empty string here means no module entry had a type number set.
        Return xstrHwConfigVerification
    End Function

    ''' <summary>
    ''' Hands DAC offset and gain editing to frm_ConvenientDACSetting and locks the local boxes
    ''' until that form raises its close event.
    ''' </summary>
    Private Sub btn_ConvenientDACSetting_Click(sender As Object, e As EventArgs) Handles btn_ConvenientDACSetting.Click
        'Disable SM from MFU so that sending values only take place in frm_ConvenientDACSetting
        tbo_DACOffset_1.Enabled = False
        ' All eight boxes and the button are disabled before the other form is opened, so the
        ' values can only change through its events until it closes.
        tbo_DACOffset_2.Enabled = False
        tbo_DACOffset_3.Enabled = False
        tbo_DACOffset_4.Enabled = False
        tbo_DACGain_1.Enabled = False
        tbo_DACGain_2.Enabled = False
        tbo_DACGain_3.Enabled = False
        tbo_DACGain_4.Enabled = False

        ' Disabled so a second click cannot reopen or refill the form while it is in use.
        btn_ConvenientDACSetting.Enabled = False

        ' A new instance is created only when no form of that name is open; otherwise the existing
        ' frm_ConvenientDACSetting_evts instance is reused and refilled below.
        If Not mod_Functions_FormIsOpened("frm_ConvenientDACSetting") Then
            frm_ConvenientDACSetting_evts = New frm_ConvenientDACSetting
            With frm_ConvenientDACSetting_evts
                .Text = "Convenient DAC Setting"
                ' The name is set explicitly because the open check above and the bring-to-front
                ' call below look the form up by this name.
                .Name = "frm_ConvenientDACSetting"
                .Show()
            End With
        End If
        'Show it in front of the others
        GenericPCAClass.Class_Forms_BringFormToFront("frm_ConvenientDACSetting")

        'datasource for cbo in form
        Dim lstElements_DACxConnections As New List(Of String)
        ' Four connector labels for the combo box, in channel 1 to 4 order.
        lstElements_DACxConnections.Add("(X5)")
        lstElements_DACxConnections.Add("(X6)")
        lstElements_DACxConnections.Add("(X7)")
        lstElements_DACxConnections.Add("(X8)")
        'Fill Cbo
        frm_ConvenientDACSetting_evts.puC_DACxConnections = lstElements_DACxConnections


        'actual values in form
        Dim lstDAC_OffsetGainValues As New List(Of String)

        ' Filled in channel 1 to 4 order (offsets, then gains), which matches the indices 0 to 7
        ' read back in evtFormConvenientDACSettingValueChanged.
        lstDAC_OffsetGainValues.Add(tbo_DACOffset_1.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACOffset_2.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACOffset_3.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACOffset_4.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_1.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_2.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_3.Text)
        lstDAC_OffsetGainValues.Add(tbo_DACGain_4.Text)
        'Fill Numerupdown
        frm_ConvenientDACSetting_evts.Fill_NumberUpDown_Controls(lstDAC_OffsetGainValues)
    End Sub

    ''' <summary>
    ''' Receives eight values from the convenient form: indices 0 to 3 are offsets for channels 1 to
    ''' 4 and 4 to 7 are gains. Each is checked against the same limits and four-decimal format as
    ''' the Leave handlers, then the whole DAC setting is sent with True.
    ''' </summary>
    Private Sub evtFormConvenientDACSettingValueChanged(sender As Object, e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingValueChanged
        'check and adjust values before writing in tbo
        tbo_DACOffset_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(0), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        ' Runs without the bFormCompletelyLoaded check used in the Leave handlers, since this only
        ' fires from the open convenient form.
        tbo_DACOffset_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(1), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(2), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(3), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(4), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(5), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(6), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(7), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)

        ' Every value change from the convenient form resends FSP110 and raises the offset/gain
        ' event.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True)
    End Sub

    ''' <summary>
    ''' The closing values are applied and sent first, and only then are the local boxes and the
    ''' button enabled again.
    ''' </summary>
    Private Sub evtFormConvenientDACSettingClose(sender As Object, e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingClose
        ' Reuses the value-changed handler, so the final values go through the same check and
        ' send.
        evtFormConvenientDACSettingValueChanged(sender, e)

        'Activate MFU SM
        tbo_DACOffset_1.Enabled = True
        tbo_DACOffset_2.Enabled = True
        tbo_DACOffset_3.Enabled = True
        tbo_DACOffset_4.Enabled = True
        tbo_DACGain_1.Enabled = True
        tbo_DACGain_2.Enabled = True
        tbo_DACGain_3.Enabled = True
        tbo_DACGain_4.Enabled = True

        ' Re-enabled last, which allows the convenient form to be opened again.
        btn_ConvenientDACSetting.Enabled = True
    End Sub

#End Region

#Region "Tablanguage"
    ''' <summary>
    ''' Each time the remote control tab becomes the selected tab, a read request for FSP013 is
    ''' queued with an empty payload.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        ' Compared by tab name, so renaming TabRemoteControl keeps this working only if the name
        ' stays unique in TabControl.
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then
            mod_Events_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", Nothing, Nothing, "FSP013_PeripheralConfig", ""))
        End If
    End Sub
#End Region

End Class
End Namespace
