' Queues the controller-configuration parameters of the form as "WR" commands through
' mod_Events_WriteIntoUSBSendBuffer. Each command is keyed by an FSP parameter name and carries a
' hex string built from the form's mux, PI-controller, comparator and DAC controls.
' SendControllerConfTabParameters is the bulk path: it writes the FSP060 to FSP106 block in a
' fixed order and ends by calling the DAC routine, which also refreshes the internal-scope user
' control. The checksum pair brackets a series of writes using the shared
' FriendGlobal_lBuildChecksumOverAllWRParameterData value and FriendGlobal_bBuildChecksum flag. A
' secondary DAC dialog locks the DAC text boxes until its close event hands the values back.
Imports System.Timers
Imports MessagingToolkit.QRCode
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports System.Runtime.InteropServices
Imports Power_Config_Advanced.mod_Constants
Imports ACU_Controls
Imports ACU_Controls.MuxControl
Imports System.IO.Ports


Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Writes the controller tab's parameters into the USB send buffer in ascending FSP order.
    ''' Nothing is rolled back: if the coefficient-selector thresholds fail their check, FSP060
    ''' through FSP098 are already queued, while FSP099 onward, the DAC write and the scope refresh
    ''' are skipped. The flag b is not used here; it is only passed on to
    ''' SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN.
    ''' </summary>
    Private Sub SendControllerConfTabParameters(ByVal b As Boolean)
        ' Send Power-up parameters
        Dim AdderOriginSel As Long = 0
        ' Accumulates the enable flags for FSP095; positions 2, 4, 6 and 9 get no contribution
        ' below, so they stay zero in what is sent.
        Dim lCompStat As Long = 0
        ' Holds the two one-digit selector values for FSP097, controller 2 first.
        Dim s_LI_12Bit As String = String.Empty

        ' Only controller 1 can send the data, the data is common
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings)

        ' Send only the Kp1 difference value, commen is set to controller 1
        Me.btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click()

        'Send the information which module is use in which slot
        'this code was taken from menu settings - save settings
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP067_DefinedUSI", mod_Functions_CheckDefinedUSI)

        ' FSP070_Controller_InputSourceSelectionMultiplexer
        ' All inverted Checkboxes to zero, but Controller 1 and 2
        ' because they have no inverted output
        AdderOriginSel = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        ' Positions 0 to 3 are each used once, so adding the four results never combines two
        ' contributions for the same position. The sum is formatted with width argument 2 ahead of
        ' the mux indexes.
        AdderOriginSel += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        AdderOriginSel += mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        AdderOriginSel += mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)

        ' The index strings are concatenated from the last control to the first.
        ' MuxControlSetValue1's index therefore ends up rightmost, and MuxControlActualValue2's
        ' follows directly after the inversion field; keep this order if controls are added.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(AdderOriginSel, 2) & _
                                                MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue() & _
                                                MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue() & _
                                                MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue() & _
                                                MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue())

        ' FSP073_Controller1_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)

        ' FSP074_Controller1_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)

        ' FSP075_Controller1_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)

        ' FSP078_Controller1_P2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)

        ' Controller 2's slope limiter is written between the controller 1 block (FSP073 to
        ' FSP078) and the controller 2 block, keeping the writes in ascending FSP order.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings)

        '------------------------------------
        ' Send Powerup Controller 2 Parameters
        '------------------------------------
        ' FSP083_Controller2_Limits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)

        ' FSP084_Controller2_PI_Settings
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)

        ' FSP085_Controller2_I_Part_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)

        ' FSP088_Controller2_P2_ComparatorLimits
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)

        '------------------------------------
        ' Send FSP090_AdderSourceSelectionMultiplexer
        '------------------------------------
        ' Build the line for FSP090_AdderSourceSelectionMultiplexer

        ' Adderport X is inverted
        AdderOriginSel = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Only positions 0 and 1 are used, one per summand.
        AdderOriginSel += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)

        ' Same layout as FSP070: the inversion field first, then Summand2's index, then Summand1's
        ' at the right end.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(AdderOriginSel, 2) & _
                                                muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue() & _
                                                muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue())

        ' The adder limits come ready formatted from mmc_Adder's 24-bit min/max formatter.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits)

        '------------------------------------
        ' Send Comparator Control FSP095_ComparatorControl
        '------------------------------------

        lCompStat = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        ' Each line adds one comparator or output enable at its own position. Controller 1 uses 0,
        ' 1 and 11; controller 2 uses 7, 8 and 12; the V5/V6, degauss and energy-recover
        ' comparators use 3, 5 and 10.
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        lCompStat = lCompStat + mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)

        ' Formatted with width argument 4, against 2 for the inversion fields, since the positions
        ' used here go up to 12.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(lCompStat, 4))
        '------------------------------------

        '------------------------------------
        ' Send Compare Input Select selector Controller 1 and 2
        ' FSP097_SelValue2CompP2Comp
        '------------------------------------
        s_LI_12Bit = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        ' The combo indexes are zero based and 1 is added, so the first entry is sent as 1. For
        ' example, controller 2 at index 2 and controller 1 at index 0 give 3 and 1, appended with
        ' controller 2 first.
        s_LI_12Bit = s_LI_12Bit & mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", s_LI_12Bit)

        '------------------------------------
        ' Send the three select Kip1 values and Kip1 - Thresholds
        ' FSP098_Selectable_KikP1
        '------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP098_Selectable_KikP1", PiControllerControl1.f_sPI_Controller_CoeffSel)

        ' Check if the K values have been entered correct, before sending them into the FSP
        If (PiControllerControl1.pdCoeffSel_comp1_OnThr < PiControllerControl1.pdCoeffSel_comp2_OnThr And _
            PiControllerControl1.pdCoeffSel_comp2_OnThr < PiControllerControl1.pdCoeffSel_comp3_OnThr And _
            PiControllerControl1.pdCoeffSel_comp3_OnThr < PiControllerControl1.pdCoeffSel_comp4_OnThr) Then

            ' The four on-thresholds are compared as plain values with <, so they must rise
            ' strictly; two equal neighbours also fail. FSP098 has already been queued at this
            ' point, whatever the outcome.
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP099_Selectable_KikP1Thresholds", PiControllerControl1.f_sPI_Controller_CoeffSelThrs)

        Else
            Dim s As String = "Please check if |OnThr1|<|OnThr2|<|OnThr3|<|OnThr4| and write the parameters again"
            ' Only the message is shown; FSP099 is not written.
            ShowMessage.ShowMessage.ShowMsg(s, 0, "WRONG CoefficientsSelector thresholds", "Microsoft Sans Serif", 8)
            ' Leaving here also skips the DAC multiplexer write and the scope label refresh at the
            ' end of this method.
            Exit Sub
        End If

        '------------------------------------
        ' Send V5,V6 and degauss ComparatorLimits
        '------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)
        ' The degauss limits use the same comparator formatter as V5/V6; their enable was sent in
        ' FSP095 position 5.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)
        ' FSP102 and FSP103 carry the static-value comparator thresholds of controller 1 and
        ' controller 2; their enables went out in FSP095 positions 11 and 12.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)

        '------------------------------------
        ' Send IGBT Alternate Set Value-Delivery
        '------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value)

        '------------------------------------
        ' Send EnergyRecover Limitation
        '------------------------------------
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)

        ' Called last, so the DAC multiplexer write and the scope label refresh happen only when
        ' every earlier step, including the threshold check, has passed.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(b)

    End Sub

    ''' <summary>
    ''' Queues the two internal-scope parameter blocks by delegating to the scope user control.
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        ' Add the internal scope paramters into the parameter list
        UserControl_MFUintScope_4ch.fFSP114_WriteTFTSettings()
        ' Called after FSP114, so the two scope blocks enter the send buffer in that order.
        UserControl_MFUintScope_4ch.fFSP116_WriteConfiguration()
    End Sub

    ''' <summary>
    ''' Also called directly, with no sender, from SendControllerConfTabParameters, so it must not
    ''' rely on event arguments. The value is a fixed "0000", then control 2's multiplier hex, then
    ''' control 1's.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM.Click

        'Send FSP061_DifferenceCalculatorMultiplier
        'Only Kip1 needs a difference K setting (1 and 2 are the same k value)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", "0000" & DifferenceMultiplierControl2.f_sMultiplierAsHexValue & DifferenceMultiplierControl1.f_sMultiplierAsHexValue)

    End Sub

    ''' <summary>
    ''' Opens a checksum window: the accumulator is zeroed first, the FSP013 bit 7 write is queued
    ''' next, and only then is FriendGlobal_bBuildChecksum raised. It is paired with
    ''' StopAndWrite_BuildChecksumOverAllWRParameterData after the parameter writes; calling Stop
    ''' without Start sends whatever the accumulator still held.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        ' Set FriendGlobal_lBuildChecksumOverAllWRParameterData to zero
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0
        '---------------------------------------
        ' Lines to start the build of the checksum
        '---------------------------------------
        ' we must write FSP013
        ' Bit 7 Config_cpl_cks 1: stars the calculation of the build checksum
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)

        ' Raised as the last step, after the FSP013 write has been queued.
        FriendGlobal_bBuildChecksum = True
    End Sub

    ''' <summary>
    ''' Closes the window opened by Start_BuildChecksumOverAllWRParameterData. It lowers the flag,
    ''' queues the FSP013 bit 7 write with True, and sends the accumulated total as FSP058 with
    ''' width argument 6. Because the flag is lowered first, the total for FSP058 is read after
    ''' accumulation was switched off.
    ''' </summary>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()

        ' Set FriendGlobal_bBuildChecksum to false. The value of all parameters, received from the module, will now be ignored, but not added to the checksum value
        FriendGlobal_bBuildChecksum = False
        '---------------------------------------
        ' Lines to circumvent the build of the checksum
        '---------------------------------------
        ' we must write FSP013
        ' Bit 7 Config_cpl_cks 0 stops the calculation of the build checksum
        Call mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)

        ' send the checksum to the module
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
    End Sub

    ''' <summary>
    ''' Writes the DAC source multiplexer (FSP110), forwards the DAC offsets and gains to the scope
    ''' form through an event, then resets the scope's channel labels. It is called from the end of
    ''' SendControllerConfTabParameters, from the DAC write button and after each value change in
    ''' the convenient DAC dialog; the last two pass b as True.
    ''' </summary>
    Private Sub SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(ByVal b As Boolean)

        Dim AdderOriginSel As Long = 0


        '------------------------------------
        ' Send FSP110_DACxSourceSelectionMultiplexer
        '------------------------------------
        ' Build the line
        ' Calculate the check bit for invertion

        AdderOriginSel = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        ' DAC1 to DAC4 take inversion positions 0 to 3.
        AdderOriginSel += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        AdderOriginSel += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        AdderOriginSel += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' Same layout as FSP070: the inversion field, then DAC4 down to DAC1, so DAC1's index is
        ' rightmost.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", _
                                          mod_Convert_LongToHexString(AdderOriginSel, 2) & _
                                                MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() & _
                                                MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() & _
                                                MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() & _
                                                MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())

        ' Send the DAC connected analog channel outputs to the internal oscilloscope 
        Send_DAC_OffsetAndGain_To_frm_TFT(b)
        '---------------------------------------

        ' Send the analog channel outputs selected for the internal oscilloscope to the frm_TFT_20_format form
        Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope()

    End Sub

    ''' <summary>
    ''' Packs the eight DAC text values into a list and raises the form-to-TFT event with the list
    ''' and the flag b. The order is offsets 4 to 1, then gains 4 to 1. This is the reverse of the
    ''' offset 1 to 4, gain 1 to 4 order used with the convenient DAC dialog, so a receiver reads
    ''' indexes 0 to 3 as DAC4 to DAC1.
    ''' </summary>
    Private Sub Send_DAC_OffsetAndGain_To_frm_TFT(ByVal b As Boolean)
        '---------------------------------------------------------------------------------------------------
        '   Desc:
        '       Send the DAC connected analog channel outputs to the internal oscilloscope
        '   Return:
        '       NULL
        '   Notes:
        '       <- QDAC1, QDAC2, QDAC3, QDAC4 (analog channels)
        '---------------------------------------------------------------------------------------------------
        Dim ls As New List(Of String) From _
        {
           Me.tbo_DACOffset_4.Text, _
           Me.tbo_DACOffset_3.Text, _
           Me.tbo_DACOffset_2.Text, _
           Me.tbo_DACOffset_1.Text, _
           Me.tbo_DACGain_4.Text, _
           Me.tbo_DACGain_3.Text, _
           Me.tbo_DACGain_2.Text, _
           Me.tbo_DACGain_1.Text _
        }

        ' The texts are passed exactly as they stand; they are reformatted only by the Leave
        ' handlers or the dialog event.
        mod_Events_Send_DAC_OffsetAndGain_To_frm_TFT(Me, New MyFrmMFUtoFrmTFTEventArgs(ls, b))
    End Sub

    ''' <summary>
    ''' Writes only the DAC part, without the rest of the controller tab and without the threshold
    ''' check that guards it in the bulk path.
    ''' </summary>
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True)
    End Sub
    ''' <summary>
    ''' Shared Leave handler for the four gain boxes. The label is the name minus its first four
    ''' characters: "tbo_DACGain_4" (13 characters) keeps the last 9, "DACGain_4", which appears in
    ''' the range message and caption. While bFormCompletelyLoaded is not True, leaving a box keeps
    ''' its text unchanged.
    ''' </summary>
    Private Sub tbo_DACGain_x_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_4.Leave, tbo_DACGain_3.Leave, tbo_DACGain_1.Leave, tbo_DACGain_2.Leave
        Dim txt As TextBox
        Dim s As String

        txt = CType(sender, TextBox)
        s = mod_Functions_StringRight(txt.Name, txt.Name.Length - 4)
        If bFormCompletelyLoaded = True Then
            ' The text is replaced by the return value, checked against cdMinDACGainValue and
            ' cdMaxDACGainValue and formatted as "0.0000".
            txt.Text = mod_Strings_CheckAndFormatValue(txt.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & s & " value must not", "", "0.0000", "DAC " & s, False)
        End If

    End Sub
    ''' <summary>
    ''' Same as the gain handler, but checked against the DAC offset limits; for example,
    ''' "tbo_DACOffset_2" gives "DACOffset_2".
    ''' </summary>
    Private Sub tbo_DACOffset_x_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles tbo_DACOffset_4.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave
        Dim txt As TextBox
        Dim s As String

        txt = CType(sender, TextBox)
        s = mod_Functions_StringRight(txt.Name, txt.Name.Length - 4)
        If bFormCompletelyLoaded = True Then
            txt.Text = mod_Strings_CheckAndFormatValue(txt.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & s & " value must not", "", "0.0000", "DAC " & s, False)
        End If
    End Sub
    ''' <summary>
    ''' Shared Leave handler for the four DAC mux controls. The channel digit is the last character
    ''' of the control name: "MuxControlDAC3" gives "3", which selects slot 2 of
    ''' iMuxControlDACx_Previous and the scope label "lbl_CH3_Selected". Renaming a control so that
    ''' it ends in something else affects both lookups.
    ''' </summary>
    Private Sub MuxControlDACx_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles MuxControlDAC3.Leave, MuxControlDAC2.Leave, MuxControlDAC4.Leave, MuxControlDAC1.Leave

        Dim s As String
        Dim muxc As MuxControl


        muxc = CType(sender, MuxControl)

        s = Microsoft.VisualBasic.Right(muxc.Name, 1)

        If bFormCompletelyLoaded = True Then
            ' Only a change of selection since the last recorded Leave marks the scope; leaving
            ' without a change does nothing.
            If iMuxControlDACx_Previous(Convert.ToInt32(s) - 1) <> muxc.piMuxSelectedIndex Then
                ' The new index is stored at once, so a later Leave with the same selection does
                ' not mark the label again, even before the DAC configuration is written.
                iMuxControlDACx_Previous(Convert.ToInt32(s) - 1) = muxc.piMuxSelectedIndex

                ' The label is looked up by name among the scope control's child controls.
                Dim label As Label = CType(UserControl_MFUintScope_4ch.Controls("lbl_CH" & s & "_Selected"), Label)
                label.BackColor = ProjectWideConstants.cColorBackChanged
                ' The red caution stays until Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope
                ' restores the info text, which happens when the DAC configuration is written.
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = Color.Red
                UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Caution:" & vbNewLine & _
                                                                          "Write the DAC configuration into the MFU to take over the channels set there for the internal oscilloscope."
            End If
        End If

    End Sub
    ''' <summary>
    ''' Brings the scope control in line with the current DAC mux selections. The info text returns
    ''' to its neutral colour, all four channel labels turn grey with their shortened source names,
    ''' and the delta-I and digital-channel controls are enabled or disabled according to what DAC3
    ''' and DAC4 select. Only the DAC controls are read; nothing is written to the module here.
    ''' </summary>
    Public Sub Update_lbl_CHx_Selected_LabelsOn_UserFormMFUintScope()
        '------------------------------------------------------
        '   Desc:
        '       Update the lbl_CHx_Selected_Labels on frm_TFT_20_format to show the selected DAC analog channel outputs
        '------------------------------------------------------

        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.ForeColor = SystemColors.ControlDarkDark
        ' Replaces the caution text that MuxControlDACx_Leave sets.
        UserControl_MFUintScope_4ch.lbl_AnalogChannelsInfo.Text = "Info:" & vbNewLine & _
                                                                  "The DAC output sources are used as scope input sources. Please select them on 'Controller configuration' tab."

        ' Grey clears the changed colour that MuxControlDACx_Leave puts on a label.
        UserControl_MFUintScope_4ch.lbl_CH1_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.BackColor = ProjectWideConstants.cColorBackGray
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.BackColor = ProjectWideConstants.cColorBackGray

        ' mod_Functions_ShortenLabelText receives the label itself as well as the selected item
        ' text.
        UserControl_MFUintScope_4ch.lbl_CH1_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH1_Selected, MuxControlDAC1.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH2_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH2_Selected, MuxControlDAC2.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH3_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH3_Selected, MuxControlDAC3.psMuxSelectedItem)
        UserControl_MFUintScope_4ch.lbl_CH4_Selected.Text = mod_Functions_ShortenLabelText(UserControl_MFUintScope_4ch.lbl_CH4_Selected, MuxControlDAC4.psMuxSelectedItem)

        '------------------------------------------------------
        ' Enable Delta I average,band and delta I band positive negative
        ' if CH3 is delta I
        If MuxControlDAC3.psMuxSelectedItem = "Controller_1_Difference" Or _
           MuxControlDAC3.psMuxSelectedItem = "Controller_2_Difference" Then
            ' The comparison is against the exact item text, so renaming these mux entries would
            ' leave the delta-I controls disabled; pbDeltaOnCh3 records the same decision.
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

        '------------------------------------------------------
        ' Enable digital control procassing
        If MuxControlDAC4.psMuxSelectedItem = "Controller_Status_Bits" Then
            ' Make the digital channels available, check "Enable the selected channel" and show the bits on the oscilloscope
            UserControl_MFUintScope_4ch.chk_ScopeDigitalChannel_1_Active.Enabled = True
            ' Digital channels are offered only when DAC4 carries "Controller_Status_Bits"; all
            ' four are switched together.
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
            ' while its controls are greyed out.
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

            ' The info label is visible exactly when the digital channels are unavailable.
            UserControl_MFUintScope_4ch.lbl_Info_DigitalChannels.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Parses the set-value text and queues it as FSP030. The argument list passed to
    ''' mod_Convert_DoubleToHexString is identical for FSP031 and shares the ±11 bounds of the Leave
    ''' handler, so change them together.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueA_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub
    ''' <summary>
    ''' Same conversion as set value A, written to FSP031 from the B text box.
    ''' </summary>
    Private Sub btn_ControllerConfiguration_SendSetValueB_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Shared Leave handler for both set-value boxes. The name minus "tbo_" (e.g.
    ''' "ControllerSetValueA") becomes the caption, and the value is checked against 11 and -11 and
    ''' formatted as "0.00" with unit "V".
    ''' </summary>
    Private Sub tbo_ControllerSetValueX_Leave(sender As Object, e As EventArgs) Handles tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave
        Dim txt As TextBox
        Dim s As String

        txt = CType(sender, TextBox)
        s = mod_Functions_StringRight(txt.Name, txt.Name.Length - 4)
        If bFormCompletelyLoaded = True Then
            txt.Text = mod_Strings_CheckAndFormatValue(txt.Text, 11, -11, "The set value must not", "V", "0.00", s, False)
        End If
    End Sub

    ''' <summary>
    ''' Builds the FSP120 string by scanning FriendGlobal_strctModuleInfo over rows 1 to 11 and
    ''' columns 1 to 8, skipping positions whose iPCAModuleTypeNumber is 0. Each occupied position
    ''' adds row, column, class and subclass with width arguments 1, 1, 2 and 2. Row 11 still fits
    ''' one hex digit as "B", so row 11, column 3 starts its entry with "B" and "3". With no
    ''' occupied position the result is empty.
    ''' </summary>
    Private Function CalcHWConfigVerification() As String
        ' This function delivers the parameter data which is send into the FSP120_MFU_HardwareConfiguration
        '---------------------------------------------------------------------------------------------------
        ' PCA verification
        Dim s As String = String.Empty
        Dim ii, jj As Int32

        ' Row-major order: all of row 1's columns are listed before row 2's.
        For ii = 1 To 11                    ' Row
            For jj = 1 To 8                 ' Column
                ' Analyze only for connected modules
                If FriendGlobal_strctModuleInfo(ii, jj).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                    s &= mod_Convert_LongToHexString(ii, 1) & _
                         mod_Convert_LongToHexString(jj, 1) & _
                         mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(ii, jj).MinRequirementsForPCA.iModuleClass, 2) & _
                         mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(ii, jj).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next
        Next
        Return s
    End Function

#Region " frm_ConvenientDACSetting"

    ''' <summary>
    ''' Locks the eight DAC text boxes and this button, and opens the convenient DAC dialog if no
    ''' form named "frm_ConvenientDACSetting" is open. It then brings the dialog forward and hands
    ''' it the connector labels and current values. The lock is released only in
    ''' evtFormConvenientDACSettingClose, so the boxes become editable again only after the dialog
    ''' raises its close event.
    ''' </summary>
    Private Sub btn_ConvenientDACSetting_Click(sender As Object, e As EventArgs) Handles btn_ConvenientDACSetting.Click

        ' The Offset and Gain values are read and write protected
        ' while the 'frm_ConvenientDACSetting' form is open
        ' The textboxes are disabled and the btn_ConvenientDACSetting
        ' button is disabled as well, indicating with the gray
        ' background color that they are write protected.
        tbo_DACOffset_1.Enabled = False
        tbo_DACOffset_2.Enabled = False
        tbo_DACOffset_3.Enabled = False
        tbo_DACOffset_4.Enabled = False
        tbo_DACGain_1.Enabled = False
        tbo_DACGain_2.Enabled = False
        tbo_DACGain_3.Enabled = False
        tbo_DACGain_4.Enabled = False
        btn_ConvenientDACSetting.Enabled = False

        ' Open the new form
        If mod_Functions_FormIsOpened("frm_ConvenientDACSetting") = False Then

            ' Assigned to the WithEvents field, so the two handlers below receive this dialog's
            ' events.
            frm_ConvenientDACSetting_evts = New frm_ConvenientDACSetting

            ' Name is used as the identifier to open a single window 
            ' only once and as the identifier to disable/enable
            ' the disconnected message display for the window
            frm_ConvenientDACSetting_evts.Text = "Convenient DAC Setting"
            ' The Name must match the string passed to mod_Functions_FormIsOpened and
            ' Class_Forms_BringFormToFront.
            frm_ConvenientDACSetting_evts.Name = "frm_ConvenientDACSetting"
            frm_ConvenientDACSetting_evts.Show()
        End If
        ' Give the new  form the focus
        GenericPCAClass.Class_Forms_BringFormToFront("frm_ConvenientDACSetting")


        ' Give new form it's parameters
        Dim lst_Offset_Gain As New List(Of String)
        ' Four connector labels, handed over in list order.
        lst_Offset_Gain.Add("(X5)")
        lst_Offset_Gain.Add("(X6)")
        lst_Offset_Gain.Add("(X7)")
        lst_Offset_Gain.Add("(X8)")
        frm_ConvenientDACSetting_evts.puC_DACxConnections = lst_Offset_Gain


        ' The value set for Offset and Gain value are displayed 
        ' in the new window, if the values are changed there.
        Dim x As New List(Of String)
        ' Offsets 1 to 4 come first, then gains 1 to 4; the value-changed handler reads the
        ' returned list with the same layout, indexes 0 to 3 as offsets and 4 to 7 as gains.
        x.Add(tbo_DACOffset_1.Text)
        x.Add(tbo_DACOffset_2.Text)
        x.Add(tbo_DACOffset_3.Text)
        x.Add(tbo_DACOffset_4.Text)
        x.Add(tbo_DACGain_1.Text)
        x.Add(tbo_DACGain_2.Text)
        x.Add(tbo_DACGain_3.Text)
        x.Add(tbo_DACGain_4.Text)

        ' If the dialog was already open, the same instance is refilled with the current text
        ' values.
        frm_ConvenientDACSetting_evts.Fill_NumberUpDown_Controls(x)

    End Sub

    ''' <summary>
    ''' Copies the dialog's eight values back into the text boxes, each checked and formatted like
    ''' the Leave handlers but with empty message text. It then writes the DAC configuration to the
    ''' module at once, with b True. The list must hold at least eight entries.
    ''' </summary>
    Private Sub evtFormConvenientDACSettingValueChanged(sender As Object, e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingValueChanged
        tbo_DACOffset_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(0), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(1), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(2), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACOffset_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(3), cdMaxDACOffsetValue, cdMinDACOffsetValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_1.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(4), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_2.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(5), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_3.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(6), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)
        tbo_DACGain_4.Text = mod_Strings_CheckAndFormatValue(e.lst_DACx_Offsets_Gains.Item(7), cdMaxDACGainValue, cdMinDACGainValue, "", "", "0.0000", "Value check failed", False)

        ' Each change in the dialog therefore produces an FSP110 write and a scope refresh.
        SendMFUFSP110_DACMuxSelection_And_TFTFSPxxx_DACOffsetAndGAIN(True)
    End Sub

    ''' <summary>
    ''' Applies the final values exactly as a value change would, including the module write, before
    ''' unlocking the controls disabled in btn_ConvenientDACSetting_Click.
    ''' </summary>
    Private Sub evtFormConvenientDACSettingClose(sender As Object, e As ConvenientDACSettingArgs) Handles frm_ConvenientDACSetting_evts.evtConvenientDACSettingClose
        Call evtFormConvenientDACSettingValueChanged(sender, e)

        ' The Offset and Gain values are read and write protected while
        ' the 'frm_ConvenientDACSetting' form is open.
        ' Release the read & write protection
        tbo_DACOffset_1.Enabled = True
        tbo_DACOffset_2.Enabled = True
        tbo_DACOffset_3.Enabled = True
        tbo_DACOffset_4.Enabled = True
        tbo_DACGain_1.Enabled = True
        tbo_DACGain_2.Enabled = True
        tbo_DACGain_3.Enabled = True
        tbo_DACGain_4.Enabled = True
        ' Re-enabling the button lets the dialog be opened again.
        btn_ConvenientDACSetting.Enabled = True
    End Sub
#End Region

    ''' <summary>
    ''' Requests a read of FSP013 each time the remote-control tab becomes selected; selecting any
    ''' other tab sends nothing.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then
            ' Read the remote control bit
            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")
        End If
    End Sub

    ''' <summary>
    ''' Sets up the two MPS mux controls and the MPS comparator: collapsed, with fixed names and
    ''' tooltips, and with the inverted-output check box hidden on the muxes. Each block ends by
    ''' resetting the field colours to unchanged, so the fields start in that state after these
    ''' property changes.
    ''' </summary>
    Private Sub MPS_InitControls()
        'muxc_MPS_DeltaSel
        muxc_MPS_DeltaSel.pbExpandControlButtonVisible = True
        muxc_MPS_DeltaSel.pbchk_ExpandControl = False
        muxc_MPS_DeltaSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_DeltaSel.psControlName = "MPS_DeltaSel"
        muxc_MPS_DeltaSel.psToolTip = "Select the deviation used to generate the MPS signal"
        muxc_MPS_DeltaSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'muxc_MPS_OutSel
        muxc_MPS_OutSel.pbExpandControlButtonVisible = True
        muxc_MPS_OutSel.pbchk_ExpandControl = False
        muxc_MPS_OutSel.pbInvertedOutputCheckBoxVisible = False
        muxc_MPS_OutSel.psControlName = "MPS_OutSel"
        muxc_MPS_OutSel.psToolTip = "Select the MPS out signal"
        muxc_MPS_OutSel.ChangeAllFieldBackColorsToUnchangedFieldContent()

        'cc_MPS_Comparator
        cc_MPS_Comparator.pbchk_ExpandControl = False
        cc_MPS_Comparator.psControlName = "MPS compara."
        cc_MPS_Comparator.pbchk_ComparatorActivated = False
        ' Applies the collapsed state set two lines above.
        cc_MPS_Comparator.chk_ExpandControl_DoWork()
        cc_MPS_Comparator.ChangeAllFieldBackColorsToUnchangedFieldContent()
    End Sub

End Class
End Namespace
