' Builds the 'WR' parameter writes for the controller configuration tab of the MFU form and queues
' them through mod_Events_WriteIntoUSBSendBuffer. Each write is a USICommunication that carries an
' FSP name and a hex-string value assembled from the tab's user controls.
' SendControllerConfTabParameters writes FSP060 through FSP106 in a fixed order and finishes with
' the DAC step. That DAC step writes FSP110, raises an event carrying the DAC offsets and gains,
' and refreshes the scope channel labels; it is also reached from its own button and from the
' convenient DAC setting form. The checksum start and stop methods bracket a run of writes through
' shared FriendGlobal flags and end by writing FSP058, while a DAC mux change marks the matching
' scope label as changed until the next DAC write resets it.
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Threading
Imports ACU_Controls
Imports System.Globalization.CultureInfo
Imports MessagingToolkit.QRCode.Codec


Namespace Power_Config_Advanced
Partial Class frm_MFU_LWL_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    ''' <summary>
    ''' Write all parameters of 'Controller configuration' into MFU (MUX's, FSP060 till FSP110)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SendControllerConfTabParameters(ByVal b As Boolean)


        ' Reused for each packed flag value (FSP070, FSP090, FSP095); every group starts with a
        ' plain assignment rather than +=, so nothing from the previous group carries over.
        Dim lHexByte As Long = 0

        ' Holds the two one-digit comparator input selections that are written below as FSP097.
        Dim sFSP117_Degauss_Period As String = String.Empty

        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings))
        ' Writes FSP061 at this point in the sequence by calling the button handler directly; it
        ' declares no parameters, so it can be invoked like a plain method.
        btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click()
        ' FSP067's value comes from mod_Functions_CheckDefinedUSI rather than from a control on
        ' this tab.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP067_DefinedUSI", mod_Functions_CheckDefinedUSI))
        'FSP070_Controller_InputSourceSelectionMultiplexer
        lHexByte = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        lHexByte += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        lHexByte += mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        lHexByte += mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' The FSP070 value is two digits of invert flags followed by the four mux indices in the
        ' order ActualValue2, SetValue2, ActualValue1, SetValue1. SetValue1 therefore ends up at
        ' the right-hand end of the string, while its invert flag uses position 0; each of the
        ' four flags has its own position, 0 to 3.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lHexByte, 2) & _
                                          MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue & MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue & MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue))
        'FSP073_Controller1_Limits
        'FSP074_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits))
        ' Each PI controller contributes separate writes for limits, PI settings, I-part and P2
        ' comparator thresholds; controller 2 repeats the same pattern at FSP083 to FSP088.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings))
        'FSP075_Controller1_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds))
        'FSP078_Controller1_P2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds))
        'FSP080_SlopeLimiter_C2
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings))
        'FSP083_Controller2_Limits
        'FSP084_Controller2_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits))
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings))
        'FSP085_Controller2_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds))
        'FSP088_Controller2_P2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds))
        'FSP090_AdderSourceSelectionMultiplexer
        lHexByte = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        lHexByte += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        ' Same layout as FSP070 with two sources: invert flags for summand 1 and summand 2 at
        ' positions 0 and 1, then summand 2's index before summand 1's.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lHexByte, 2) & _
                                          muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue))
        'FSP091_AdderLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits))
        'FSP095_ComparatorControl
        lHexByte = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        ' Positions 7 and 8 repeat the I-part and P2 flags of positions 0 and 1 for controller 2,
        ' and 11 and 12 hold the static value flags of controllers 1 and 2. Positions 2, 4, 6 and
        ' 9 get no flag here and stay zero.
        lHexByte += mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)
        lHexByte += mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        lHexByte += mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)
        lHexByte += mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        lHexByte += mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)
        lHexByte += mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        lHexByte += mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        lHexByte += mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)

        ' Four digits instead of two because the positions reach 12, beyond the eight bits that
        ' two hex digits can carry.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(lHexByte, 4)))
        '"Selectable_P2EnableComparator"
        sFSP117_Degauss_Period = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1) ' must be +1 because the mux is shifted by one
        ' Controller 2's selection is the first digit and controller 1's the second; with both
        ' selectors on their first entry (index 0) the value becomes "11".
        sFSP117_Degauss_Period &= mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1) ' must be +1 because the mux is shifted by one

        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP097_SelValue2CompP2Comp", sFSP117_Degauss_Period))
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP098_Selectable_KikP1", PiControllerControl1.f_sPI_Controller_CoeffSel))
        ' FSP099 is written only when the four on-thresholds are strictly ascending as compared
        ' here, so equal neighbours fail the check. All three comparisons are evaluated because
        ' And does not short-circuit.
        If PiControllerControl1.pdCoeffSel_comp1_OnThr < PiControllerControl1.pdCoeffSel_comp2_OnThr And _
            PiControllerControl1.pdCoeffSel_comp2_OnThr < PiControllerControl1.pdCoeffSel_comp3_OnThr And _
            PiControllerControl1.pdCoeffSel_comp3_OnThr < PiControllerControl1.pdCoeffSel_comp4_OnThr Then
            mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP099_Selectable_KikP1Thresholds", PiControllerControl1.f_sPI_Controller_CoeffSelThrs))
        Else
            ShowMessage.ShowMessage.ShowMsg("Please check if |OnThr1|<|OnThr2|<|OnThr3|<|OnThr4| and write the parameters again", ShowMessage.ShowMsgImage.Warning, "WRONG CoefficientsSelector thresholds", "Microsoft Sans Serif", 8)
            ' Leaving here skips FSP100 through FSP106 and the whole DAC step, including FSP110
            ' and the offset and gain event. FSP060 through FSP098 have already been queued at
            ' this point.
            Exit Sub
        End If

        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)) '      'FSP100_V5_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits))
        ' FSP102 and FSP103 take the static-value comparator thresholds of controllers 1 and 2
        ' respectively; the other comparator writes take their limit strings from the comparator
        ' controls as they are.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)) '      'FSP102_PWM_FDrive_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)) '      'FSP103_PWM_FDrive_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)) ' FSP105_IGBT_AlternateSetValue
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)) ' FSP106_EnergyRecoverLimitation_CurrentDriveValue

        ' The flag b is passed through unchanged to the DAC offset and gain event.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(b)
    End Sub

    ''' <summary>
    ''' Delegates both scope writes to the scope user control, with the TFT settings (FSP114) sent
    ''' before the device configuration (FSP116).
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        ' FSP114_ScopeConfiguration
        Call UserControl_MFUintScope_4ch.fFSP114_WriteTFTSettings()

        ' -- Internal Scope device
        Call UserControl_MFUintScope_4ch.fFSP116_WriteConfiguration()

    End Sub

    ''' <summary>
    ''' Difference calculator 'DifferenceCalculator1' -> Analog mux 'Controller 1 difference'
    '''                       'DifferenceCalculator2' -> Analog mux 'Controller 2 difference'
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Click
        ' The value is "0000" followed by DifferenceMultiplierControl2's multiplier and then
        ' DifferenceMultiplierControl1's, so controller 1's multiplier occupies the right-hand
        ' end, as in the mux strings.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", "0000" & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue))
    End Sub

    ''' <summary>
    ''' Start the checksum calculation for the WR FSP`s
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        ' The accumulator is cleared first so the checksum covers only the writes made after this
        ' call.
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0
        ' The FSP013 update is made before the flag is raised, and the stop method lowers the flag
        ' before its matching update, so neither change to FSP013 is made while the flag is set.
        Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)
        FriendGlobal_bBuildChecksum = True
    End Sub

    ''' <summary>
    ''' Stop the checksum calculation for the WR FSP`s and send the result to 
    ''' the MFU RAM
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()

        FriendGlobal_bBuildChecksum = False
        ' FSP013 gets the same call with True, mirroring the False issued when the checksum
        ' started.
        Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)
        ' The total is written as six hex digits after the flag is cleared, so the FSP058 write
        ' itself is not made while the flag is set. Pair this with
        ' Start_BuildChecksumOverAllWRParameterData, since only that method resets the
        ' accumulator.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6)))
    End Sub

    ''' <summary>
    ''' Shared DAC step used by SendControllerConfTabParameters, the DAC write button and the
    ''' convenient DAC form. It writes FSP110, forwards the offset and gain texts with b, and then
    ''' resets the scope labels, in that order, so the labels reflect what was just written.
    ''' </summary>
    Private Sub SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(ByVal b As Boolean)

        Dim lHexByte As Long = 0
        'FSP110_DACxSourceSelectionMultiplexer
        lHexByte = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lHexByte += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lHexByte += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lHexByte += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        ' FSP110 uses the FSP070 layout: four invert flags in two digits, then the mux indices of
        ' DAC4, DAC3, DAC2 and DAC1.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lHexByte, 2) & _
                                          MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue))

        'Sending FSPxxx_DACOffset_x and FSPxxx_DACGain_x to frm_TFT...
        Call Send_DAC_OffsetAndGain_To_frm_TFT(b)

        'Updating LblCHx_Selected labels in the frm_MFU_LWL_... if the parameters FSP110_DACxSourceSelectionMultiplexer, FSPxxx_DACOffset_x and FSPxxx_DACGain_x are send to the MFU...
        Call Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope()

    End Sub

    ''' <summary>
    ''' Packs the eight text box values, still as text, into the event args raised through
    ''' mod_Events_Send_DAC_OffsetAndGain_To_frm_TFT.
    ''' </summary>
    Private Sub Send_DAC_OffsetAndGain_To_frm_TFT(ByVal b As Boolean)

        Dim lstController_DAC_Offset_Gain As New List(Of String)

        With lstController_DAC_Offset_Gain
            ' Channels are listed from 4 down to 1, offsets first and then gains, so index 0 is
            ' DAC 4's offset and index 7 is DAC 1's gain. This differs from the 1-to-4 order used
            ' with the convenient DAC form.
            .Add(tbo_DACOffset_4.Text)
            .Add(tbo_DACOffset_3.Text)
            .Add(tbo_DACOffset_2.Text)
            .Add(tbo_DACOffset_1.Text)
            .Add(tbo_DACGain_4.Text)
            .Add(tbo_DACGain_3.Text)
            .Add(tbo_DACGain_2.Text)
            .Add(tbo_DACGain_1.Text)
        End With

        mod_Events_Send_DAC_OffsetAndGain_To_frm_TFT(Me, New MyFrmMFUtoFrmTFTEventArgs(lstController_DAC_Offset_Gain, b))

    End Sub

    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click

        ' This button always passes True for b.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True)

    End Sub

    ''' <summary>
    ''' Reformats a DAC gain box when focus leaves it; one handler serves all four boxes.
    ''' </summary>
    Private Sub tbo_DACGain_x_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_1.Leave, tbo_DACGain_2.Leave, tbo_DACGain_3.Leave, tbo_DACGain_4.Leave

        Dim tboSender As TextBox = CType(sender, TextBox)
        ' The text taken from the control name is used only in the message and caption of the
        ' range check.
        Dim sDACxNumber = mod_Functions_StringRight(tboSender.Name, tboSender.Name.Length - 4) '4 for eliminate '...x_' from name otherwise we have to think also about tbo_Current with value is functioning

        ' Until bFormCompletelyLoaded is set, focus changes during setup do not trigger range
        ' checks or rewrite the text.
        If bFormCompletelyLoaded Then
            ' Gain is limited to cdMinDACGainValue..cdMaxDACGainValue and shown with four decimals.
            tboSender.Text = mod_Strings_CheckAndFormatValue(tboSender.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & sDACxNumber & " value must not", "", "0.0000", "DAC " & sDACxNumber, False)
        End If
    End Sub

    Private Sub tbo_DACOffset_x_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_4.Leave

        Dim tboSender As TextBox = CType(sender, TextBox)
        Dim sDACxNumber = mod_Functions_StringRight(tboSender.Name, tboSender.Name.Length - 4) '4 for eliminate '...x_' from name otherwise we have to think also about tbo_Current with value is functioning

        If bFormCompletelyLoaded Then
            ' Offset is limited to cdMinDACOffsetValue..cdMaxDACOffsetValue and shown with four decimals.
            tboSender.Text = mod_Strings_CheckAndFormatValue(tboSender.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & sDACxNumber & " value must not", "", "0.0000", "DAC " & sDACxNumber, False)
        End If
    End Sub

    ''' <summary>
    ''' When a DAC mux loses focus with a new selection, this marks the corresponding scope channel
    ''' label as changed and shows a caution on the scope control.
    ''' Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope resets both after the next DAC write.
    ''' </summary>
    Private Sub MuxControlDACx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MuxControlDAC1.Leave, MuxControlDAC2.Leave, MuxControlDAC3.Leave, MuxControlDAC4.Leave
        Dim UPDNSender As ACU_Controls.MuxControl = CType(sender, ACU_Controls.MuxControl)
        ' The last character of the control name is the channel: MuxControlDAC3 gives "3", which
        ' selects slot 2 of iMuxControlDACx_Previous and the label lbl_CH3_Selected, so the four
        ' controls must keep names ending in 1 to 4.
        Dim sIndexofUPDN As String = Microsoft.VisualBasic.Right(UPDNSender.Name, 1)

        If bFormCompletelyLoaded Then
            ' Comparing with the remembered index means that leaving the control without changing
            ' it does nothing, and the caution is raised once per new selection rather than on
            ' every focus loss.
            If iMuxControlDACx_Previous(Convert.ToInt32(sIndexofUPDN) - 1) <> UPDNSender.piMuxSelectedIndex Then 'only if a difrent value is set
                iMuxControlDACx_Previous(Convert.ToInt32(sIndexofUPDN) - 1) = UPDNSender.piMuxSelectedIndex 'only if a difrent value is set
                ' The label is looked up by name in the scope control's own Controls collection,
                ' so it must be a direct child named lbl_CHn_Selected.
                CType(UserControl_MFUintScope_4ch.Controls.Item("lbl_CH" & sIndexofUPDN & "_Selected"), Label).BackColor = ProjectWideConstants.cColorBackChanged
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = Color.Red
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Caution:" & ControlChars.NewLine & _
                                            "Write the DAC configuration into the MFU to take over the channels set there for the internal oscilloscope."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called after every DAC write to show what the scope channels now use. It restores the info
    ''' text, grays all four channel labels and copies each DAC mux's selected item into them. It
    ''' enables the channel 3 delta options and the digital channel controls only for specific
    ''' selections.
    ''' </summary>
    Public Sub Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope()
        'Information text if controller configuration is changed
        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = SystemColors.ControlDarkDark
        ' This text replaces the caution set by MuxControlDACx_Leave.
        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Info:" & ControlChars.NewLine & _
                                            "The DAC output sources are used as scope input sources. Please select them on 'Controller configuration' tab."
        ' set all scope analog sources color the same as other default
        UserControl_MFUintScope_4ch.lbl_CH1_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.BackColor = ProjectWideConstants.cColorBackGray

        ' set text of the selected scope analog source 
        UserControl_MFUintScope_4ch.lbl_CH1_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH1_Selected, MuxControlDAC1.psMuxSelectedItem)
        ' Channel n's label shows the item selected on MuxControlDACn, shortened to fit that
        ' label.
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH2_Selected, MuxControlDAC2.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH3_Selected, MuxControlDAC3.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH4_Selected, MuxControlDAC4.psMuxSelectedItem)

        'Scope DAC-Channel 3 Delta
        If MuxControlDAC3.psMuxSelectedItem = "Controller_1_Difference" Or MuxControlDAC3.psMuxSelectedItem = "Controller_2_Difference" Then
            ' The delta averaging and band options apply only when DAC3 carries one of the two
            ' controller difference signals; pbDeltaOnCh3 tells the scope control which case
            ' holds.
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

        'ScopeFormIsDigitalChannels On or of only intern if digital channels are chosen
        If MuxControlDAC4.psMuxSelectedItem = "Controller_Status_Bits" Then
            ' Digital channels are usable only when DAC4 outputs the controller status bits, and
            ' the info label is hidden in that case.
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
            ' The boxes are unchecked before being disabled, so no digital channel stays active
            ' while DAC4 carries another signal.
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
    '''  FSP030_SetValue_A
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        ' The text is converted to a double and then to a hex string; the 11 and -11 passed here
        ' match the range enforced when the box loses focus.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09)))
    End Sub

    ''' <summary>
    ''' FSP031_SetValue_B
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btn_ControllerConfiguration_SendSetValueB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        ' Same conversion and arguments as set value A, applied to the B box and written as
        ' FSP031.
        mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09)))
    End Sub

    Private Sub tbo_ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave
        Dim tboSender As TextBox = CType(sender, TextBox)
        Dim sSetValueX As String = mod_Functions_StringRight(tboSender.Name, tboSender.Name.Length - 4) '4 for eliminate '...x_' from name otherwise we have to think also about tbo_Current with value is functioning

        If bFormCompletelyLoaded Then
            ' Set values are limited to -11..11, shown with two decimals and the unit V.
            tboSender.Text = mod_Strings_CheckAndFormatValue(tboSender.Text, 11, -11, "The set value must not", "V", "0.00", sSetValueX, False)
        End If
    End Sub

    ''' <summary>
    ''' Write the hardware config requirements in a string for verification.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function CalcHWConfigVerification() As String
        ' Builds one string describing the minimum module requirements of every occupied slot;
        ' when no slot is occupied it returns an empty string.
        Dim sRetVal As String = String.Empty
        ' i covers 1 to 11 and j covers 1 to 8, so each fits in one hex digit (11 is B).
        For i = 1 To 11
            For j = 1 To 8
                ' Slots whose iPCAModuleTypeNumber is 0 are skipped. Each included slot adds six
                ' digits: i, j, the class in two and the subclass in two. For example, i = 10, j =
                ' 2, class 18 and subclass 3 give "A21203".
                If FriendGlobal_strctModuleInfo(i, j).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then

                    ' just add the minimal requesment
                    sRetVal += mod_Convert_LongToHexString(i, 1) & _
                                                    mod_Convert_LongToHexString(j, 1) & _
                                                    mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(i, j).MinRequirementsForPCA.iModuleClass, 2) & _
                                                    mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(i, j).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next
        Next
        Return sRetVal
    End Function

#Region "New form for the convenienet DAC-Offset and DAC-Gain setting on MFU"
    ''' <summary>
    ''' Created together with the form so its Handles clauses are wired; reassigning this WithEvents
    ''' field moves those handlers to the new instance.
    ''' </summary>
    Private WithEvents frm_ConvenientDACSetting_evts As New frm_ConvenientDACSetting
    ''' <summary>
    ''' Locks the eight DAC boxes and this button, opens or reuses the convenient DAC form, and then
    ''' hands it the channel names and current values. The controls stay locked until that form
    ''' raises its close event.
    ''' </summary>
    Private Sub btn_ConvenientDACSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ConvenientDACSetting.Click
        ' Lock the controls until the frm_ConvenientDACSetting form is closed
        tbo_DACOffset_1.Enabled = False
        tbo_DACOffset_2.Enabled = False
        tbo_DACOffset_3.Enabled = False
        tbo_DACOffset_4.Enabled = False
        tbo_DACGain_1.Enabled = False
        tbo_DACGain_2.Enabled = False
        tbo_DACGain_3.Enabled = False
        tbo_DACGain_4.Enabled = False
        btn_ConvenientDACSetting.Enabled = False

        ' A new instance is created only if no open form has this name; otherwise the field's
        ' current instance receives the names and values below.
        If Not mod_Functions_FormIsOpened("frm_ConvenientDACSetting") Then
            ' Text and Name are set so that mod_Functions_FormIsOpened and
            ' Class_Forms_BringFormToFront can find the form by this name.
            frm_ConvenientDACSetting_evts = New frm_ConvenientDACSetting With {.Text = "Convenient DAC Setting", .Name = "frm_ConvenientDACSetting"}
            frm_ConvenientDACSetting_evts.Show()
        End If


        ' Push the form to the foreground
        GenericPCAClass.Class_Forms_BringFormToFront("frm_ConvenientDACSetting")

        ' Set the names of the DAC channels
        Dim lst_DACx_Names As New List(Of String)
        With lst_DACx_Names
            .Add("(X5)")
            .Add("(X6)")
            .Add("(X7)")
            .Add("(X8)")
        End With
        ' The four names label channels 1 to 4 in that order.
        frm_ConvenientDACSetting_evts.puC_DACxConnections = lst_DACx_Names

        ' Transfers the DAC-Offset and DAC-Gain values to the frm_ConvenientDACSetting form.
        Dim lst_DACx_Offsets_Gains As New List(Of String)
        With lst_DACx_Offsets_Gains
            ' Here the order is channel 1 to 4, offsets then gains, which
            ' evtFormConvenientDACSettingValueChanged relies on when it reads indices 0 to 7 back.
            .Add(tbo_DACOffset_1.Text)
            .Add(tbo_DACOffset_2.Text)
            .Add(tbo_DACOffset_3.Text)
            .Add(tbo_DACOffset_4.Text)
            .Add(tbo_DACGain_1.Text)
            .Add(tbo_DACGain_2.Text)
            .Add(tbo_DACGain_3.Text)
            .Add(tbo_DACGain_4.Text)
        End With
        ' Fill the corresponding DAC-Offset and DAC-Gain values into the UpDown-Controls.
        frm_ConvenientDACSetting_evts.Fill_NumberUpDown_Controls(lst_DACx_Offsets_Gains)

    End Sub

    ''' <summary>
    ''' Handles each value change from the convenient form: it copies the eight values back into the
    ''' boxes in the 1-to-4, offsets-then-gains order and immediately rewrites the DAC configuration
    ''' with b set to True.
    ''' </summary>
    Private Sub evtFormConvenientDACSettingValueChanged(ByVal sender As Object, ByVal e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingValueChanged

        ' Get the new DAC-Offset and DAC-Gain  values and sets it to the textboxes on 
        ' on the frm_MFU_LWL_(frmMFU) form which are active (enabled)
        ' Set in the frm_ConvenientDACSetting.Numeric_UpDown_DAC_x_Offset_Gain_ValueChanged() if you update the Numeric_UpDown_DAC_x_Offset_Gain values
        tbo_DACOffset_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(0), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        ' Each value goes through the same limits and four-decimal format as the Leave handlers
        ' before it reaches a box.
        tbo_DACOffset_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(1), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(2), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(3), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(4), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(5), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(6), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains(7), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)

        ' Every change from the form therefore causes a full FSP110 write, an offset and gain
        ' event and a label refresh.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True)
    End Sub

    ''' <summary>
    ''' The frm_ConvenientDACSetting form is closing and signaling to the frm_MFU_LWL... form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub evtFormConvenientDACSettingClose(ByVal sender As Object, ByVal e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingClose

        ' Closing runs the value-changed logic once more, so the final values are formatted and
        ' written, and then unlocks the controls disabled in btn_ConvenientDACSetting_Click.
        evtFormConvenientDACSettingValueChanged(sender, e)

        tbo_DACOffset_1.Enabled = True
        tbo_DACOffset_2.Enabled = True
        tbo_DACOffset_3.Enabled = True
        tbo_DACOffset_4.Enabled = True
        tbo_DACGain_1.Enabled = True
        tbo_DACGain_2.Enabled = True
        tbo_DACGain_3.Enabled = True
        tbo_DACGain_4.Enabled = True
        btn_ConvenientDACSetting.Enabled = True

    End Sub
#End Region

    ''' <summary>
    ''' Reads the peripheral configuration from the MFU when the remote control tab is selected.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TabRemoteContol_SelectIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        ' Selecting the remote control tab queues an RD request for FSP013 with an empty value;
        ' any other tab change sends nothing.
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then
            mod_Events_WriteIntoUSBSendBuffer(Me, New ACU_Controls.USICommunication("RD", 0, 0, "FSP013_PeripheralConfig", ""))
        End If
    End Sub

End Class
End Namespace
