' Turns the controller configuration tab into queued parameter writes. Each write passes "WR", two
' zeros, a parameter name and a hex payload, built from the form's controls, to
' mod_Events_WriteIntoUSBSendBuffer. SendControllerConfTabParameters is the full send: it also
' runs the difference-multiplier and DAC button handlers directly. The start/stop checksum pair
' brackets writes using the shared FriendGlobal_bBuildChecksum flag and accumulator. The remaining
' handlers check text-box input on leave, switch the expert-mode view, build a hardware-layout
' string, fill the data logger channel list and queue "RD" requests for logged channels.
Imports ZedGraph
Imports System.Math

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    Private Sub SendControllerConfTabParameters()
        ' Reused for three separate flag words (mux inversions, adder inversions, comparator
        ' enables); each group starts with a plain assignment, not +=, so earlier values never
        ' carry over.
        Dim lTempValue As Long = 0
        Dim sMuxAll2Bits As String = ""

        ' The slope limiter is queued first; the rest of the tab follows in the fixed order below,
        ' ending with the DAC configuration.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter", SlopeLimiterControl.f_sFSPxx_SlopeLimiter_Settings)

        ' The button's Click handler is called directly so the same FSP061 payload is built here
        ' and from the button.
        WriteDifferenceMultiplierSettingsIntoMFURAM_Click()

        ' Bit positions 0 to 3 follow the order SetValue1, ActualValue1, SetValue2, ActualValue2.
        ' The summed value becomes the two-hex-digit prefix of FSP070.
        lTempValue = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)

        ' After the two-digit flag prefix, the four selections are appended in reverse order
        ' (ActualValue2 first, SetValue1 last), so SetValue1's selection ends the string. Changing
        ' this order changes which hardware input each selection lands on.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTempValue, 2) + _
            MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue + MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue + MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue + MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue)

        ' Both PI controllers send the same four parameter kinds. Controller 1 uses FSP073 to
        ' FSP078 and controller 2 uses FSP083 to FSP088, each from its own control.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds)

        ' Each combo index is sent as index + 1 in one hex digit, so the first entry (index 0) is
        ' sent as 1. Controller 2's digit comes first and controller 1's second.
        sMuxAll2Bits = mod_Convert_LongToHexString(PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1) '# Output by PI-Controller2
        sMuxAll2Bits &= mod_Convert_LongToHexString(PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex + 1, 1) '# Output by PI-Controller1
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", sMuxAll2Bits)

        ' Same packing as FSP070, for the adder summands: bits 0 to 3 are Adder1 summand 1 and 2,
        ' then Adder2 summand 1 and 2. The selections are again appended last-to-first.
        lTempValue = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTempValue, 2) + _
            muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue + muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue + _
            muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue + muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue)

        ' Adder2's min/max string precedes Adder's in the FSP091 payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits + mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits)

        ' One enable flag per comparator, at bit positions 0, 1, 3, 5, 7, 8, 10, 11 and 12.
        ' Positions 2, 4, 6 and 9 are never set here, so they stay zero in the four-hex-digit
        ' FSP095 word.
        lTempValue = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        lTempValue += mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)
        lTempValue += mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        lTempValue += mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)
        lTempValue += mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        lTempValue += mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)
        lTempValue += mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        lTempValue += mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        lTempValue += mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(lTempValue, 4))

        ' The threshold payloads for each comparator enabled in FSP095 follow. FSP102/103 take the
        ' static-value thresholds of controller 1 and controller 2 respectively.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds)

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value())
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP108_Current_Compartor_Configword", LevelDetectorControl.f_sFSPxxx_ComparatorLimits)

        ' The DAC configuration is queued last by calling its button handler, so FSP110 and FSP111
        ' go out with every full tab send.
        btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()

    End Sub

    Private Sub SendInternalScopeParameters()

    End Sub

    ''' <summary>
    ''' Also called from SendControllerConfTabParameters. The three multiplier hex values are
    ''' concatenated 3, 2, 1, so control 1's value ends the payload.
    ''' </summary>
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", DifferenceMultiplierControl3.f_sMultiplierAsHexValue + _
            DifferenceMultiplierControl2.f_sMultiplierAsHexValue + DifferenceMultiplierControl1.f_sMultiplierAsHexValue)
    End Sub

    ''' <summary>
    ''' Scales the factor by 1048576 (2^20) and converts it to Long by the implicit return
    ''' conversion, which rounds. For example, 0.75 gives 786432 and 1.5 gives 1572864. A factor too
    ''' large for Long raises an overflow on that conversion.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long
        CalculateDCCTCorrectionFactorForParameters = DCCT_Factor * 1048576
    End Function

    ''' <summary>
    ''' Opens a checksum run: the accumulator is zeroed and FSP013 bit 7 is changed with False
    ''' before the flag is set. Must be followed by StopAndWrite_BuildChecksumOverAllWRParameterData
    ''' after the parameter writes.
    ''' </summary>
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)
        FriendGlobal_bBuildChecksum = True
    End Sub

    ''' <summary>
    ''' The flag is cleared first, so the FSP013 bit-7 change and the checksum write queued after it
    ''' happen with accumulation already stopped. The accumulated value is sent as six hex digits in
    ''' FSP058.
    ''' </summary>
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        FriendGlobal_bBuildChecksum = False
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
    End Sub

    'procedure=FSP110_DACxSourceSelectionMultiplexer
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        ' Packs four DAC inversion flags into bits 0 to 3, then appends the DAC selections from 4
        ' down to 1. FSP111 scales each gain by 4194304 (2^22), so gain 1.0 becomes 4194304 and
        ' gain 0.5 becomes 2097152, each sent as six hex digits. Each offset uses the same
        ' DoubleToHexString arguments as the set values A to D.
        Dim lTempValue As Long = 0

        lTempValue = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lTempValue += mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)

        ' As in FSP070 and FSP090, the flag prefix is two hex digits and the DAC selections follow
        ' in descending order, so DAC1's selection closes the string.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer", mod_Convert_LongToHexString(lTempValue, 2) & _
                MuxControlDAC4.f_sMuxSelectedIndexAsHexValue & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue & _
                MuxControlDAC2.f_sMuxSelectedIndexAsHexValue & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue)

        'Reihenfolge Gain 4 //Offset 4 //Gain3 //Offset 3 //Gain2 //Offset2 //Gain1 //Offset1
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP111_DACGain_Offset", ((mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_4.Text) * 4194304, 6)) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11, -11, 32, 0.000000005122274161577754) & _
                                                                               (mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_3.Text) * 4194304, 6)) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11, -11, 32, 0.000000005122274161577754) & _
                                                                               (mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_2.Text) * 4194304, 6)) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11, -11, 32, 0.000000005122274161577754) & _
                                                                               (mod_Convert_LongToHexString(mod_Convert_StringToDouble(tbo_DACGain_1.Text) * 4194304, 6)) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11, -11, 32, 0.000000005122274161577754)))

    End Sub

    ''' <summary>
    ''' One handler serves all four gain boxes. Dropping the first four characters of the control
    ''' name turns "tbo_DACGain_3" into "DACGain_3", which is used in the message and caption.
    ''' Before the form has fully loaded, the text is left unchanged.
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DACGain_1.Leave, tbo_DACGain_2.Leave, tbo_DACGain_3.Leave, tbo_DACGain_4.Leave
        Dim TextboxModule As TextBox = DirectCast(sender, TextBox)
        Dim sDACGain As String = Microsoft.VisualBasic.Right(TextboxModule.Name, Len(TextboxModule.Name) - 4)
        If bFormCompletelyLoaded Then
            ' The value is checked against cdMaxDACGainValue and cdMinDACGainValue and written
            ' back formatted as "0.0000", with no unit text.
            TextboxModule.Text = mod_Strings_CheckAndFormatValue(TextboxModule.Text, cdMaxDACGainValue, cdMinDACGainValue, _
                    "The " & sDACGain & " value must not", "", "0.0000", "DAC " & sDACGain, False)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the gain boxes, for the offsets: "tbo_DACOffset_2" yields "DACOffset_2", and
    ''' the limits are cdMaxDACOffsetValue and cdMinDACOffsetValue.
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_1.Leave, tbo_DACOffset_2.Leave, tbo_DACOffset_3.Leave, tbo_DACOffset_4.Leave
        Dim TextboxModule As TextBox = DirectCast(sender, TextBox)
        Dim sDACOffset As String = Microsoft.VisualBasic.Right(TextboxModule.Name, Len(TextboxModule.Name) - 4)
        If bFormCompletelyLoaded Then
            TextboxModule.Text = mod_Strings_CheckAndFormatValue(TextboxModule.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, _
                        "The " & sDACOffset & " value must not", "", "0.0000", "DAC " & sDACOffset, False)
        End If
    End Sub

    ''' <summary>
    ''' Each set value A to D has its own button and is sent alone, not as part of
    ''' SendControllerConfTabParameters. The conversion arguments match those used for the DAC
    ''' offsets.
    ''' </summary>
    Private Sub ControllerSendSetValueA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 0.000000005122274161577754))
    End Sub

    Private Sub ControllerSendSetValueB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 0.000000005122274161577754))
    End Sub

    Private Sub ControllerSendSetValueC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text), 6, 11, -11, 32, 0.000000005122274161577754))
    End Sub

    Private Sub ControllerSendSetValueD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text), 6, 11, -11, 32, 0.000000005122274161577754))
    End Sub

    ''' <summary>
    ''' Shared by the four set-value boxes. The 11 and -11 limits passed to the check match the 11
    ''' and -11 arguments used when converting these values for sending, with unit "V" and format
    ''' "0.00". "tbo_ControllerSetValueB" becomes the caption "ControllerSetValueB".
    ''' </summary>
    Private Sub ControllerSetValueX_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueA.Leave, tbo_ControllerSetValueB.Leave, tbo_ControllerSetValueC.Leave, tbo_ControllerSetValueD.Leave
        Dim TextboxModule As TextBox = DirectCast(sender, TextBox)
        Dim sSetValue As String = Microsoft.VisualBasic.Right(TextboxModule.Name, Len(TextboxModule.Name) - 4)

        If bFormCompletelyLoaded Then TextboxModule.Text = mod_Strings_CheckAndFormatValue(TextboxModule.Text, 11, -11, _
                        "The set value must not", "V", "0.00", sSetValue, False)
    End Sub

    ''' <summary>
    ''' The view is redrawn from the checkbox on every change; ControllerConfig_ExpertModeCheck is a
    ''' separate method so it can run without the event.
    ''' </summary>
    Private Sub chb_ControllerConfig_ExpertMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chb_ControllerConfig_ExpertMode.CheckedChanged
        ControllerConfig_ExpertModeCheck()
    End Sub

    ''' <summary>
    ''' When checked, this method only recolours labels to black and enables controls. When
    ''' unchecked, it also switches off live view, level detection and expansion on the level
    ''' detector and difference multiplier 3, and changes the adder summand 2 switch image. Checking
    ''' again does not restore those settings.
    ''' </summary>
    Private Sub ControllerConfig_ExpertModeCheck()
        If chb_ControllerConfig_ExpertMode.Checked Then

            ' Some of these labels change BackColor and others ForeColor; the unchecked branch
            ' sets the same property on each label, so the two branches stay mirror images.
            lbl_CurrentLevelDetectorOutput_1.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_2.ForeColor = Color.Black
            lbl_CurrentLevelDetectorOutput_3.BackColor = Color.Black
            lbl_CurrentLevelDetectorOutput_4.ForeColor = Color.Black
            lbl_CurrentLevelDetectorOutput_5.ForeColor = Color.Black
            lbl_CurrentLevelDetectorOutput_6.BackColor = Color.Black

            lbl_SwitchInput2_1.BackColor = Color.Black  '##<=-> in Conrtoller Config der Switches, ob Ctrl1 Output oder Statischer Output.
            lbl_SwitchInput2_2.BackColor = Color.Black

            LevelDetectorControl.Enabled = True
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = Color.Black
            DifferenceMultiplierControl3.Enabled = True

            LevelDetectorControl.Enabled = True
            Label64.BackColor = Color.Black 'UWRONG HMAX
            Label65.BackColor = Color.Black 'IWRONG Hist
            Label121.BackColor = Color.Black 'Freier RaumIg: Label121
            Label128.BackColor = Color.Black 'Ueingr <=> Uzero
            Label138.BackColor = Color.Black 'name="tbo_DiffMultiControl1_Value  
            Label139.BackColor = Color.Black 'name="tbo_DiffMultiControl2_Value"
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

            lbl_SwitchInput2_1.BackColor = Color.DarkGray       '##<=-> in Conrtoller Config der Switches, ob Ctrl1 Output oder Statischer Output.
            lbl_SwitchInput2_2.BackColor = Color.DarkGray

            LevelDetectorControl.Enabled = False
            lbl_DiffMultiCtrl3_To_CurrCompCtrl.BackColor = Color.DarkGray
            DifferenceMultiplierControl3.Enabled = False
            ' Live view is turned off before chk_ExpandControl_DoWork so the control updates with
            ' live view already off, and then it is left disabled.
            DifferenceMultiplierControl3.pbLiveViewEnabled = False
            DifferenceMultiplierControl3.chk_ExpandControl_DoWork()

            ' Detector activation, expansion and live view are all cleared before
            ' chk_ExpandControl_DoWork runs, and the control is disabled only afterwards.
            LevelDetectorControl.pbLevelDetectorActivated = False
            LevelDetectorControl.pbchk_ExpandControl = False
            LevelDetectorControl.pbLiveViewEnabled = False
            LevelDetectorControl.chk_ExpandControl_DoWork()
            LevelDetectorControl.Enabled = False
            lbl_SwitchAdderSummand2.Image = My.Resources.Switch_DU_RightActive_29x25
            Label64.BackColor = Color.DarkGray 'UWRONG HMAX
            Label65.BackColor = Color.DarkGray 'IWRONG Hist
            Label121.BackColor = Color.DarkGray 'Freier RaumIg: Label121
            Label128.BackColor = Color.DarkGray 'Ueingr <=> Uzero
            Label138.BackColor = Color.DarkGray 'name="tbo_DiffMultiControl1_Value  
            Label139.BackColor = Color.DarkGray 'name="tbo_DiffMultiControl2_Value"
            Label140.BackColor = Color.DarkGray 'name="tbo_DiffMultiControl3_Value
            lbl_Controller1ActualValue.Enabled = False
            lbl_Controller2ActualValue.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Scans a grid of Y 1 to 11 by X 1 to 8, Y in the outer loop. Each slot whose PCA module type
    ''' number is not 0 adds Y and X as one hex digit each, then class and subclass as two digits
    ''' each. For example, Y = 11, X = 2 adds "B2" before the class and subclass digits. With no
    ''' such slot, the result is an empty string.
    ''' </summary>
    Private Function CalcHWConfigVerification() As String
        Dim sHWConfigVerification As String = ""
        For iIndexY As Short = 1 To 11
            For iIndexX As Short = 1 To 8
                If FriendGlobal_strctModuleInfo(iIndexY, iIndexX).MinRequirementsForPCA.iPCAModuleTypeNumber <> 0 Then
                    sHWConfigVerification &= mod_Convert_LongToHexString(iIndexY, 1) & mod_Convert_LongToHexString(iIndexX, 1) & mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iIndexY, iIndexX).MinRequirementsForPCA.iModuleClass, 2) & mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iIndexY, iIndexX).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next iIndexX
        Next iIndexY
        CalcHWConfigVerification = sHWConfigVerification
    End Function

    ''' <summary>
    ''' Switching to the remote-control tab queues a read of FSP013, so that tab's view can be
    ''' refreshed from the device. Other tabs queue nothing.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged
        If TabControl.SelectedTab.Name = TabRemoteControl.Name Then 'remote tab controls
            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")
        End If
    End Sub

    ''' <summary>
    ''' The order of this list is the order of entries handed to the data logger control. The
    ''' channel names matter elsewhere: DataLogger_RecordData picks register reads by searching them
    ''' for "supply", "Temperature", "ActualValue", "Controller1" and "Controller2".
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim lstTmpList As New List(Of String)

        lstTmpList.Clear()

        ' "Disabled" and "AdderSumOut" contain none of the keywords DataLogger_RecordData looks
        ' for, so those channels queue no reads of their own.
        lstTmpList.Add("Disabled")
        lstTmpList.Add("Temperature environment")
        lstTmpList.Add("Temperature DCDC conv.")
        lstTmpList.Add("Temperature regulator")
        lstTmpList.Add("+1,2V supply")           '0x01070C26...0x00000xxx
        lstTmpList.Add("+2,5V supply")           '0x01270C26...0x00000xxx
        lstTmpList.Add("+3,3V supply")           '0x01470C26...0x00000xxx
        lstTmpList.Add("+5,0V supply")           '0x01670C26...0x00000xxx
        lstTmpList.Add("+12,0V supply")           '0x01870C26...0x00000xxx
        lstTmpList.Add("-12,0V supply")          '0x01A70C26...0x00000xxx
        lstTmpList.Add("PAD1 supply")            '0x01C70C26...0x00000xxx
        lstTmpList.Add("PAD2 supply")            '0x01E70C26...0x00000xxx
        ' Trailing spaces in some names, as in "ActualValue B ", do not affect the substring
        ' matching used when recording.
        lstTmpList.Add("ActualValue A")
        lstTmpList.Add("ActualValue B ")
        lstTmpList.Add("Controller1 SetValue")
        lstTmpList.Add("Controller1 ActualValue ")
        lstTmpList.Add("Controller1 SetValueDeviation")
        lstTmpList.Add("Controller1 P_Output")
        lstTmpList.Add("Controller1 I_Output")
        lstTmpList.Add("Controller1 PI_Output")
        lstTmpList.Add("Controller2 SetValue")
        lstTmpList.Add("Controller2 ActualValue")
        lstTmpList.Add("Controller2 SetValueDeviation")
        lstTmpList.Add("Controller2 P_Output")
        lstTmpList.Add("Controller2 I_Output")
        lstTmpList.Add("Controller2 PI_Output")
        lstTmpList.Add("AdderSumOut")


        Me.UserControl_DataLogger.plstDataLoggerEntrys = lstTmpList
    End Sub

    ''' <summary>
    ''' Runs only while the logger is capturing. For each of the 20 channels that is in use and
    ''' owned by this form, it queues the reads for that channel's group. Keywords are tested in the
    ''' order shown and only the first match counts. A name that also holds "Controller", such as
    ''' "Controller1 ActualValue", reads the controller registers, not FSP020/FSP021. Each
    ''' matching channel queues its own reads, so two channels of one group request the same
    ''' registers twice per call.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Channels are numbered 1 to 20 in FriendGlobal_strctDataLogger; no reads are queued while
        ' the logger is not capturing.
        Dim iIndex As Integer = 0
        If ProjectWideVariables.bDataLoggerCapturesData Then
            For iIndex = 1 To 20
                'check if the datalogger channel is in use,
                'if the datalogger channel is in use
                'check if the channel belongs to this form
                If FriendGlobal_strctDataLogger(iIndex).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(iIndex).sDLChannelInUseByThisForm) Then
                    'is the channel a supply? then set FSP050 for reading
                    If InStr(FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName, "supply") > 0 Then
                        ' A single supply-monitoring read covers every supply channel; the
                        ' temperature branch below likewise queues one FSP053 read for all
                        ' temperature channels.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")
                        'is the channel a temperature? then set FSP053 for reading
                    ElseIf InStr(FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName, "Temperature") > 0 Then
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")
                        'is the channel a ActualValue? then set FSP020 & FSP021 for reading
                    ElseIf InStr(FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName, "ActualValue") > 0 And InStr(FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName, "Controller") = 0 Then
                        ' Both actual values are requested together, whether the channel is A or
                        ' B.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")
                        'is the channel a Controller1? then read the controller values
                    ElseIf InStr(FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName, "Controller1") > 0 Then
                        ' Besides the controller registers, this branch also queues
                        ' FSP092_AdderSumOut, so the adder sum is read only through a controller
                        ' channel.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                        'is the channel a Controller2? then read the controller values
                    ElseIf InStr(FriendGlobal_strctDataLogger(iIndex).sDLCurrentChannelName, "Controller2") > 0 Then
                        ' Controller 2 reads the FSP081, FSP082, FSP087 and FSP086 registers, even
                        ' though the first two names say Controller1, plus the same FSP092 adder
                        ' sum as controller 1.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP081_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP082_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP087_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP086_Controller2_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")
                    End If
                End If
            Next iIndex
        End If
    End Sub

End Class
End Namespace
