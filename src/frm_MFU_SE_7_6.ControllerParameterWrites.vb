' Queues the form's controller-configuration parameters for the MFU in the USB send buffer, and
' keeps the internal-scope panel in step with the DAC source selection. Each parameter goes out as
' a "WR" request: a parameter name plus a hex string built from this tab's controls.
' SendControllerConfTabParameters writes the slope limiters, multiplexers, PI controller and
' comparator parameters in a fixed order. It ends with the DAC section, which raises an event
' carrying the DAC offsets and gains and then refreshes the scope channel labels. The two checksum
' methods share a global accumulator and flag, and are meant to enclose a run of writes; the
' closing one sends the sum as FSP058.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' b is only passed through to the DAC section at the end, where it goes into the event
    ''' arguments for the TFT form. The writes are queued in the order shown, and any of them may be
    ''' skipped by the threshold check further down.
    ''' </summary>
    Private Sub SendControllerConfTabParameters(ByVal b As Boolean)

        ' Reused as scratch for the packed flag words of FSP070 and FSP090.
        Dim tmp_lValue As Long = 0
        ' Collects one hex digit per PI controller for FSP097, controller 2 first.
        Dim tmp_controller2_sSelectedSources As String = String.Empty

        '#Slope Limiter      
        'FSP060_SlopeLimiter_C1
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)
        '#Calculates the different of two numbers.
        '#Difference multiplier
        'FSP061_DifferenceCalculatorMultiplier
        btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click()

        '#Define1 Parameter Checksum  
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP067_DefinedUSI", mod_Functions_CheckDefinedUSI())
        'Input source selection multiplexer with summation calculator
        '                                         #Input1        #Input2       #Active
        'FSP070_Controller_InputSourceSelectionMultiplexer
        tmp_lValue = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput) + mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput) + _
                     mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput) + mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' The flag word comes first as two hex digits, then the four selected indices in reverse
        ' order: ActualValue2, SetValue2, ActualValue1, SetValue1. SetValue1 therefore ends up in
        ' the rightmost digits, and swapping any of these terms changes the meaning of the value.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(tmp_lValue, 2) & MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue & MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)

        'FSP073_Controller1_Limits
        'FSP074_Controller1_PI_Settings
        'FSP075_Controller1_I_Part_ComparatorLimits
        'FSP078_Controller1_P2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        ' Controller 1 gets four separate parameters, each built as a ready-made hex string by its
        ' user control. Controller 2 below uses the same four getters with its own parameter
        ' numbers.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)

        'FSP080_SlopeLimiter_C2
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings)
        'FSP083_Controller2_Limits
        'FSP084_Controller2_PI_Settings
        'FSP085_Controller2_I_Part_ComparatorLimits
        'FSP088_Controller2_P2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)
        ' Same layout as controller 1, but written under the FSP08x numbers.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)

        'Adder with summation calculator
        '                                         #Input1        #Input2       #Active
        'FSP090_Adder_1_2_SourceSelectionMultiplexer
        tmp_lValue = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput) + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput) + _
                     mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput) + mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)
        ' Same packing as FSP070: two flag digits, then Adder2Summand2, Adder2Summand1,
        ' Adder1Summand2 and Adder1Summand1. Adder 1 summand 1 sits in the rightmost digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_Adder_1_2_SourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(tmp_lValue, 2) & muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue & _
                                          muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)
        'FSP091_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder1_2.f_sFSPxxx_MinMaxValue_24Bits)

        'Comparator control
        '                                            #PI1 / pdI (processdata.)             #PI1 / pdP2 (processdata.)       #V5V6Comp      #DegaussComp       #PI2 pdI (PCOandPD1)                  #PI2 / pdP2 (processdata.)     #ERLComp.              #PI1_Stat.Out.                         #PI2_Stat.Out
        tmp_lValue = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive) + mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive) + _
                     mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated) + mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated) + _
                     mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive) + mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive) + _
                     mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated) + mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive) + mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        'FSP095_ComparatorControl
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(tmp_lValue, 4))

        ' The selected index is shifted by one before conversion, so the lowest list entry is sent
        ' as 1, not 0. Example: controller 2 at index 2 and controller 1 at index 0 give "3"
        ' followed by "1", that is "31".
        tmp_controller2_sSelectedSources = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1) ' if selectedindex 0 = 1 corresponding to DD value (... 4 = 5 corresponding to pdKpSet value)
        tmp_controller2_sSelectedSources = tmp_controller2_sSelectedSources & mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)  ' if selectedindex 0 = 1 corresponding to DD value (... 4 = 5 corresponding to pdKpSet value)
        'FSP097_SelValue2CompP2Comp
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", tmp_controller2_sSelectedSources)

        'FSP098_Selectable_KikP1
        'FSP099_Selectable_KikP1Thresholds
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP098_Selectable_KikP1", PiControllerControl1.f_sPI_Controller_CoeffSel)
        ' All four on-thresholds of controller 1 must rise strictly, so two equal values fail the
        ' check. FSP098 has already been queued above, whether the check passes or not.
        If (PiControllerControl1.pdCoeffSel_comp1_OnThr < PiControllerControl1.pdCoeffSel_comp2_OnThr) And (PiControllerControl1.pdCoeffSel_comp2_OnThr < PiControllerControl1.pdCoeffSel_comp3_OnThr) And (PiControllerControl1.pdCoeffSel_comp3_OnThr < PiControllerControl1.pdCoeffSel_comp4_OnThr) Then
            ' The threshold string is only sent once the ordering holds.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP099_Selectable_KikP1Thresholds", PiControllerControl1.f_sPI_Controller_CoeffSelThrs)
        Else
            ' The message text spells the condition with bars, while the comparison above uses the
            ' values exactly as the control returns them.
            Dim tmp_messageString As String = "Please check if |OnThr1|<|OnThr2|<|OnThr3|<|OnThr4| and write the parameters again"
            ShowMessage.ShowMessage.ShowMsg(tmp_messageString, ShowMessage.ShowMsgImage.Critical, _
                                "WRONG CoefficientsSelector thresholds", "Microsoft Sans Serif", 8)
            ' Leaving here means FSP100 to FSP106 and the whole DAC section (FSP110, the TFT
            ' event, the scope label refresh) are not sent in this call. Everything queued before
            ' the check stays in the buffer.
            Exit Sub
        End If

        'V5V6 CompThresholds 
        'FSP100_V5_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)

        'DegaussTreshhold Comparator thresholds
        'FSP101_Degauss_Comparator
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)

        'U_set value controller 1 and 2 comparator thresholds
        'FSP102_PWM_FDrive_ComparatorLimits
        'FSP103_PWM_FDrive_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)
        ' Controller 2's static-value thresholds go out as their own parameter, right after
        ' controller 1's.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)

        'U_statisch value controller 1 OutU_ consiste of IGBT_AlternateSetValue
        'FSP105_IGBT_AlternateSetValue
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)

        'FSP106_EnergyRecoverLimitation_CurrentDriveValue
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)

        '_____________________________DAC CONTROL___________________________________
        'send Subroutine
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(b)

    End Sub

    ''' <summary>
    ''' Writes the scope's TFT settings first and its configuration second, both through methods of
    ''' the scope user control.
    ''' </summary>
    Private Sub SendInternalScopeParameters()

        ' Done before the configuration write on the next line.
        UserControl_MFUintScope_4ch.fFSP114_WriteTFTSettings()
        UserControl_MFUintScope_4ch.fFSP116_WriteConfiguration()

    End Sub

    ''' <summary>
    ''' Also called directly, with no arguments, from SendControllerConfTabParameters; Visual Basic
    ''' allows this handler to omit the sender and e parameters. The value is "0000", then
    ''' multiplier 2, then multiplier 1, so multiplier 1 occupies the rightmost hex digits.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Click

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", "0000" & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

    End Sub

    ''' <summary>
    ''' Must run before the writes to be summed. The accumulator is shared, so starting twice
    ''' without a stop discards the first partial sum.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()

        ' Clears any sum left over from an earlier run.
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0
        'Ensure that the checksum always begin with zero and starts summation with FSP013_PeripheralConfig
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)
        ' The flag is raised only after the FSP013 bit 7 change, so that change is made while the
        ' flag is still off.
        FriendGlobal_bBuildChecksum = True

    End Sub

    ''' <summary>
    ''' Counterpart of Start_BuildChecksumOverAllWRParameterData. It uses the sum collected since
    ''' the start was called.
    ''' </summary>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' The flag is cleared before the last two steps, so the FSP013 bit change and the FSP058
        ' write both happen with the flag off.
        FriendGlobal_bBuildChecksum = False
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)
        ' The accumulated sum is sent as six hex digits.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))

    End Sub

    '    #Multiplexers
    '###################################################################
    'FSP110_DACxSourceSelectionMultiplexer
    '                                       #DAC4       #DAC3       #DAC2       #DAC1

    Private Sub SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(ByVal b As Boolean)
        ' Holds the four DAC inverted-output flags at positions 0 to 3.
        Dim tmp_lValue As Long = 0

        '#############################MULTIPLEXER SECTION####################################################################
        tmp_lValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput) + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput) + _
                     mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput) + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        'FSP110_DACxSourceSelectionMultiplexer
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(tmp_lValue, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                                          MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        'Sends DAC MUX-Selection and Offsets as well as GAINs to TFT
        Send_DAC_OffsetAndGain_To_frm_TFT(b)

        ' Runs after every DAC send. It resets the "changed" highlighting that
        ' MuxControlDACx_Leave sets, so the scope labels show what was just written.
        Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope()

    End Sub

    ''' <summary>
    ''' The list order is fixed for the receiver of the event: four offsets, then four gains, both
    ''' taken from DAC4 down to DAC1. So DAC4 becomes channel 1. This is the reverse of the
    ''' DAC1-first order used for the convenient DAC form.
    ''' </summary>
    Private Sub Send_DAC_OffsetAndGain_To_frm_TFT(ByVal b As Boolean)
        Dim tmp_lstDACx_Offsets_Gains As New List(Of String)

        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_4.Text) '= CH1
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_3.Text) '= CH2
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_2.Text) '= CH3
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_1.Text) '= CH4
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_4.Text) '= CH1
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_3.Text) '= CH2
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_2.Text) '= CH3
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_1.Text) '= CH4

        ' Both the list and the b flag travel to the TFT side in one event-args object.
        mod_Events_Send_DAC_OffsetAndGain_To_frm_TFT(Me, New MyFrmMFUtoFrmTFTEventArgs(tmp_lstDACx_Offsets_Gains, b))

    End Sub

    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click

        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True) '= TRUE is equivalent to TFT

    End Sub

    ''' <summary>
    ''' One handler serves all four gain boxes; sender identifies the box. Checking is skipped until
    ''' bFormCompletelyLoaded, so filling the boxes during load raises no message.
    ''' </summary>
    Private Sub tbo_DACGain_x_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_1.Leave, tbo_DACGain_2.Leave, tbo_DACGain_3.Leave, tbo_DACGain_4.Leave

        Dim tmp_textBox As TextBox = DirectCast(sender, TextBox)
        ' Drops the first four characters of the control name. For example, "tbo_DACGain_1" (13
        ' characters) keeps its right 9, "DACGain_1", which is used in the message and the
        ' caption.
        Dim tmp_TextBoxText As String = mod_Functions_StringRight(tmp_textBox.Name, tmp_textBox.Name.Length - 4)

        ' Out-of-range or unreadable text is handled by the shared check routine against the gain
        ' limits. The result is written back with four decimals.
        If bFormCompletelyLoaded Then tmp_textBox.Text = mod_Strings_CheckAndFormatValue(tmp_textBox.Text, _
                                                                                         cdMaxDACGainValue, cdMinDACGainValue, "The " & tmp_TextBoxText & " value must not", _
                                                                                         "", "0.0000", "DAC " & tmp_TextBoxText, False)

    End Sub

    ''' <summary>
    ''' Same pattern as the gain handler, but checked against the offset limits.
    ''' </summary>
    Private Sub tbo_DACOffset_x_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_4.Leave
        Dim tmp_textBox As TextBox = DirectCast(sender, TextBox)
        ' "tbo_DACOffset_3" gives "DACOffset_3", for example.
        Dim tmp_TextBoxText As String = mod_Functions_StringRight(tmp_textBox.Name, tmp_textBox.Name.Length - 4)

        If bFormCompletelyLoaded Then tmp_textBox.Text = mod_Strings_CheckAndFormatValue(tmp_textBox.Text, _
                                                                                         cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & tmp_TextBoxText & " value must not", _
                                                                                         "", "0.0000", "DAC " & tmp_TextBoxText, False)
    End Sub

    ''' <summary>
    ''' Compares a mux's current selection with the last one remembered for that DAC, and flags the
    ''' matching scope channel when they differ.
    ''' </summary>
    Private Sub MuxControlDACx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MuxControlDAC1.Leave, MuxControlDAC2.Leave, MuxControlDAC3.Leave, MuxControlDAC4.Leave
        Dim tmp_muxcontrol As ACU_Controls.MuxControl = DirectCast(sender, ACU_Controls.MuxControl)
        ' The DAC number comes from the last character of the control name: "MuxControlDAC3" gives
        ' "3", used as array slot 2 and as the label "lbl_CH3_Selected". Renaming these controls
        ' breaks both lookups.
        Dim tmp_muxcontrolNumberAsText As String = Strings.Right(tmp_muxcontrol.Name, 1)

        If bFormCompletelyLoaded Then
            ' Nothing changes when the user leaves without picking a new source.
            If iMuxControlDACx_Previous(Convert.ToInt32(tmp_muxcontrolNumberAsText) - 1) <> tmp_muxcontrol.piMuxSelectedIndex Then

                ' Remembering the new index stops repeated Leave events from flagging the channel
                ' again.
                iMuxControlDACx_Previous(Convert.ToInt32(tmp_muxcontrolNumberAsText) - 1) = tmp_muxcontrol.piMuxSelectedIndex

                ' The label is found by name in the scope control's Controls collection.
                DirectCast(UserControl_MFUintScope_4ch.Controls("lbl_CH" & tmp_muxcontrolNumberAsText & "_Selected"), Label).BackColor = ProjectWideConstants.cColorBackChanged
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = Color.Red
                ' This warning stays until the DAC configuration is sent; the refresh at the end
                ' of the DAC send restores the normal info text.
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Caution:" & vbCrLf & "Write the DAC configuration into the MFU to take over the channels set there for the internal oscilloscope."

            End If
        End If

    End Sub

    ''' <summary>
    ''' Public so the scope state can be rebuilt from outside the send path. It first resets the
    ''' info text and all four channel labels to neutral. Then it shows each DAC's selected source
    ''' as a shortened label text, and enables or disables scope features based on the DAC3 and DAC4
    ''' sources.
    ''' </summary>
    Public Sub Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope()

        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = SystemColors.ControlDarkDark
        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Info:" & vbCrLf & _
                                                                  "The DAC output sources are used as scope input sources. Please select them on 'Controller configuration' tab."
        UserControl_MFUintScope_4ch.lbl_CH1_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.BackColor = ProjectWideConstants.cColorBackGray

        ' Channel n always shows MuxControlDACn's source; shortening is left to the helper, which
        ' gets the label so it can fit the text.
        UserControl_MFUintScope_4ch.lbl_CH1_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH1_Selected, MuxControlDAC1.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH2_Selected, MuxControlDAC2.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH3_Selected, MuxControlDAC3.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH4_Selected, MuxControlDAC4.psMuxSelectedItem)

        ' The delta-I averaging, the band option and pbDeltaOnCh3 are only available when DAC3
        ' carries one of the two controller differences. The item text must match these strings
        ' exactly.
        If (MuxControlDAC3.psMuxSelectedItem = "Controller_1_Difference" Or MuxControlDAC3.psMuxSelectedItem = "Controller_2_Difference") Then
            UserControl_MFUintScope_4ch.chk_Delta_I_AverrageActive.Enabled = True
            UserControl_MFUintScope_4ch.tba_Delta_I_AverrageValueSlider.Enabled = True

            UserControl_MFUintScope_4ch.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Enabled = True

            UserControl_MFUintScope_4ch.pbDeltaOnCh3 = True
        Else
            UserControl_MFUintScope_4ch.chk_Delta_I_AverrageActive.Enabled = False
            UserControl_MFUintScope_4ch.tba_Delta_I_AverrageValueSlider.Enabled = False

            UserControl_MFUintScope_4ch.chk_ScopeAnalogChannel_3_Delta_I_BandAktive.Enabled = False

            UserControl_MFUintScope_4ch.pbDeltaOnCh3 = False
        End If

        ' The four digital scope channels depend on DAC4 carrying the controller status bits.
        If MuxControlDAC4.psMuxSelectedItem = "Controller_Status_Bits" Then

            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_1_Active.Enabled = True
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
            UserControl_MFUintScope_4ch.lbl_Info_DigitalChannels.Visible = False
        Else
            ' The digital channels are unchecked before they are disabled, so none stays active
            ' while its controls are locked.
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
            UserControl_MFUintScope_4ch.lbl_Info_DigitalChannels.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The box text is parsed to a double, then converted to a six-digit hex string with the fixed
    ''' arguments shown. The same 11 and -11 are the limits the Leave handler enforces.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 0.000000005122274161577754))

    End Sub

    ''' <summary>
    ''' Identical to set value A, except for the source box and the parameter FSP031.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 0.000000005122274161577754))

    End Sub

    ''' <summary>
    ''' The caption comes from the control name minus "tbo_". For example, "tbo_ControllerSetValueA"
    ''' gives "ControllerSetValueA". Values are kept between -11 and 11 and shown with two decimals
    ''' and the unit "V".
    ''' </summary>
    Private Sub tbo_ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave

        Dim tmp_textBox As TextBox = DirectCast(sender, TextBox)
        Dim tmp_TextBoxText As String = mod_Functions_StringRight(tmp_textBox.Name, tmp_textBox.Name.Length - 4)

        If bFormCompletelyLoaded Then tmp_textBox.Text = mod_Strings_CheckAndFormatValue(tmp_textBox.Text, _
                                                                                        11, -11, "The set value must not", _
                                                                                        "V", "0.00", tmp_TextBoxText, False)
    End Sub

    ''' <summary>
    ''' Builds a hex string covering every occupied slot of the 11 by 8 module grid. X is the outer
    ''' loop and Y the inner one.
    ''' </summary>
    Private Function CalcHWConfigVerification() As String

        ' With no occupied slot the function returns an empty string.
        CalcHWConfigVerification = String.Empty

        For iModulePosX As Integer = 1 To 11

            For iModulePosY As Integer = 1 To 8

                ' A PCA module type number of 0 marks a slot as empty; such slots add nothing.
                If Not FriendGlobal_strctModuleInfo(iModulePosX, iModulePosY).MinRequirementsForPCA.iPCAModuleTypeNumber = 0 Then
                    'FSPxxx Send
                    'FSP003_HWConfiguration
                    CalcHWConfigVerification = CalcHWConfigVerification & mod_Convert_LongToHexString(iModulePosX, 1) & _
                                                                          mod_Convert_LongToHexString(iModulePosY, 1) & _
                                                                          mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iModulePosX, _
                                                                                                                                   iModulePosY).MinRequirementsForPCA.iModuleClass, 2) & _
                                                                          mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iModulePosX, _
                                                                                                                                   iModulePosY).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next
        Next

    End Function

    '___________________________________________Convenient DAC Setting Form____________________________________________________

    Private Sub btn_ConvenientDACSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ConvenientDACSetting.Click
        'disable all dactxx_offset and dactxx_gain tbos
        tbo_DACOffset_1.Enabled = False
        ' All eight boxes stay locked while the convenient form is the editor. The close handler
        ' unlocks them again.
        tbo_DACOffset_2.Enabled = False
        tbo_DACOffset_3.Enabled = False
        tbo_DACOffset_4.Enabled = False
        tbo_DACGain_1.Enabled = False
        tbo_DACGain_2.Enabled = False
        tbo_DACGain_3.Enabled = False
        tbo_DACGain_4.Enabled = False
        ' Disabling the button prevents a second session until the form reports that it has
        ' closed.
        btn_ConvenientDACSetting.Enabled = False
        'check if the form is must be initialized
        If Not mod_Functions_FormIsOpened("frm_ConvenientDACSetting") Then
            ' The field is declared to raise events, as the Handles clauses below show. Assigning
            ' the new instance connects it to the value-changed and close handlers.
            frm_ConvenientDACSetting_evts = New frm_ConvenientDACSetting
            frm_ConvenientDACSetting_evts.Text = "Convenient DAC Setting"
            frm_ConvenientDACSetting_evts.Name = "frm_ConvenientDACSetting"
            ' The form is created and shown only when none with this name is open. Otherwise the
            ' existing one is reused.
            frm_ConvenientDACSetting_evts.Show()
        End If

        ' Runs for both a new and an already open form.
        GenericPCAClass.Class_Forms_BringFormToFront("frm_ConvenientDACSetting")

        'preset the dac connections
        Dim tmp_DACx_Connections As New List(Of String)
        ' The connector labels are listed in DAC1 to DAC4 order.
        tmp_DACx_Connections.Add("(X5)")
        tmp_DACx_Connections.Add("(X6)")
        tmp_DACx_Connections.Add("(X7)")
        tmp_DACx_Connections.Add("(X8)")
        ' The connector labels are passed before the values are filled in.
        frm_ConvenientDACSetting_evts.puC_DACxConnections = tmp_DACx_Connections

        'preset the dac offset gain
        Dim tmp_lstDACx_Offsets_Gains As New List(Of String)

        ' Unlike the TFT list, this list runs DAC1 to DAC4: offsets at indexes 0 to 3, gains at 4
        ' to 7. The value-changed handler reads them back by those indexes.
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_1.Text)
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_2.Text)
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_3.Text)
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACOffset_4.Text)
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_1.Text)
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_2.Text)
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_3.Text)
        tmp_lstDACx_Offsets_Gains.Add(tbo_DACGain_4.Text)

        ' Hands the current offsets and gains to the convenient form so it starts from what is in
        ' the boxes.
        frm_ConvenientDACSetting_evts.Fill_NumberUpDown_Controls(tmp_lstDACx_Offsets_Gains)

    End Sub

    ''' <summary>
    ''' Each change on the convenient form is range-checked back into the eight boxes, using the
    ''' same index layout as when the values were handed over.
    ''' </summary>
    Private Sub evtFormConvenientDACSettingValueChanged(ByVal sender As Object, ByVal e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingValueChanged

        ' Limits and the "0.0000" format match the Leave handlers, so values from either path are
        ' shown the same way.
        tbo_DACOffset_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(0), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(1), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(2), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(3), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        ' Indexes 4 to 7 hold the gains, checked against the gain limits instead of the offset
        ' limits.
        tbo_DACGain_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(4), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(5), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(6), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(7), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)

        ' Every change is sent at once with b set to True, which also resets the scope labels.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True)

    End Sub

    ''' <summary>
    ''' Closing applies the last values once more through the value-changed handler, then unlocks
    ''' the boxes and the button.
    ''' </summary>
    Private Sub evtFormConvenientDACSettingClose(ByVal sender As Object, ByVal e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingClose

        ' The final values are sent before anything is unlocked.
        evtFormConvenientDACSettingValueChanged(sender, e)

        tbo_DACOffset_1.Enabled = True
        tbo_DACOffset_2.Enabled = True
        tbo_DACOffset_3.Enabled = True
        tbo_DACOffset_4.Enabled = True
        tbo_DACGain_1.Enabled = True
        tbo_DACGain_2.Enabled = True
        tbo_DACGain_3.Enabled = True
        tbo_DACGain_4.Enabled = True
        ' Re-enabling the button allows a new session.
        btn_ConvenientDACSetting.Enabled = True

    End Sub

    '_______________________________________________

    Private Sub TabRemoteContol_SelectIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged

        ' Reacts only when the Remote Control tab becomes the selected one. All other tab changes
        ' do nothing here.
        With TabControl
            If .SelectedTab.Name = TabRemoteControl.Name Then
                ' On entering the tab, a read of FSP013 is queued; a read request carries an empty
                ' data string.
                mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")
            End If
        End With
    End Sub

End Class
End Namespace
