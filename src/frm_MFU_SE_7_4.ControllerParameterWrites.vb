' Turns the controller, adder, comparator, DAC and set-value settings shown on this form into "WR"
' records queued through mod_Events_WriteIntoUSBSendBuffer. Each record names an FSP register and
' carries a hex string built from user controls and text boxes. SendControllerConfTabParameters
' drives the bulk write and reuses the difference-multiplier and DAC writers that also serve as
' button handlers. It stops early when the coefficient-selector thresholds are out of order. The
' checksum routines bracket writes through the shared FriendGlobal flag and accumulator, while the
' remaining handlers validate text on Leave, build a hardware-layout string and queue "RD"
' requests.
Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_4
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters


#Region "ISendModuleConfiguration"
    ''' <summary>
    ''' Queues the whole controller tab in a fixed register order. Records before the threshold
    ''' check are queued even when that check fails. Those after it, including the DAC records at
    ''' the end, are only queued when the check passes.
    ''' </summary>
    Private Sub SendControllerConfTabParameters()

        ' Reused scratch value for three flag groups in turn: input-mux inversion bits, adder-mux
        ' inversion bits and comparator-enable bits. Each group restarts it from bit 0 instead of
        ' adding to the previous group.
        Dim slPassiveComparatorParameter As Long = 0
        ' Collects one hex digit per controller for the P2 comparator input channel.
        Dim sChannelSet As String = ""


        '##########################################
        '###### Controller Configuration Tab ######
        '##########################################
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP060_SlopeLimiter_C1", SlopeLimiterControl_C1.f_sFSPxx_SlopeLimiter_Settings())

        '-1 bis 1 oder -10 bis 10   => Ausgangsstufe
        'Instanz 1 Multiplikation der Differenz mit -0,5 bis -8
        'Instanz 2 Multiplikation der Differenz mit 0,5 bis 8
        WriteDifferenceMultiplierSettingsIntoMFURAM_Click()

        ' Positions 0 to 3 belong to SetValue1, ActualValue1, SetValue2 and ActualValue2. The
        ' summed flags are sent as two hex digits in front of the mux fields.
        slPassiveComparatorParameter = mod_Functions_GenerateBitValue(0, MuxControlSetValue1.pbInvertedOutput)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(1, MuxControlActualValue1.pbInvertedOutput)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(2, MuxControlSetValue2.pbInvertedOutput)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(3, MuxControlActualValue2.pbInvertedOutput)
        ' The mux index fields are concatenated from the highest position down: ActualValue2,
        ' SetValue2, ActualValue1, SetValue1. The field for SetValue1 therefore ends up last in
        ' the payload.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP070_Controller_InputSourceSelectionMultiplexer",
                                            mod_Convert_LongToHexString(slPassiveComparatorParameter, 2) & MuxControlActualValue2.f_sMuxSelectedIndexAsHexValue() &
                                            MuxControlSetValue2.f_sMuxSelectedIndexAsHexValue() & MuxControlActualValue1.f_sMuxSelectedIndexAsHexValue() &
                                            MuxControlSetValue1.f_sMuxSelectedIndexAsHexValue())

        '********************************* Controller_1 ************************************
        '* So werden die Limit-Parameter nun direkt geschrieben. Umgangen werden würde es wenn man zuest über das USB-Buffer speichert und die Parameter dann selektiv schreiben lässt.
        '*        *************
        '* Reglerparameter (Regler-1 )
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP073_Controller1_Limits", PiControllerControl1.f_sPI_ControllerUoLimits())
        ' Controller 1 uses registers 073 to 078 and controller 2 uses 083 to 088 with the same
        ' four getters. Changing the payload of one controller changes both.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP074_Controller1_PI_Settings", PiControllerControl1.f_sPI_ControllerSettings())
        ' Thresholds for the I-part disable comparator. The matching enable bit goes out
        ' separately in FSP095 at position 0.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP075_Controller1_I_Part_ComparatorLimits", PiControllerControl1.f_sI_DisableComparatorThresholds())
        ' Thresholds for the P2 enable comparator. Its enable bit is position 1 in FSP095 and its
        ' input channel goes out in FSP097.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP078_Controller1_P2_ComparatorLimits", PiControllerControl1.f_sP2_EnableComparatorThresholds())

        '********************************* Controller_2 ************************************
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP080_SlopeLimiter_C2", SlopeLimiterControl_C2.f_sFSPxx_SlopeLimiter_Settings())

        ' Same four getters as controller 1, now read from PiControllerControl2.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP083_Controller2_Limits", PiControllerControl2.f_sPI_ControllerUoLimits())
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP084_Controller2_PI_Settings", PiControllerControl2.f_sPI_ControllerSettings())
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP085_Controller2_I_Part_ComparatorLimits", PiControllerControl2.f_sI_DisableComparatorThresholds())
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP088_Controller2_P2_ComparatorLimits", PiControllerControl2.f_sP2_EnableComparatorThresholds())

        '########################### Channel Select for P2 Comp. ###########################
        sChannelSet = mod_Convert_LongToHexString((PiControllerControl2.pi_mco_P2EnCompInputSel_SelectedIndex() + 1), 1)
        ' Each selected index is shifted by one before formatting, and controller 2 comes first.
        ' Indices 0 for controller 2 and 2 for controller 1 give "13".
        sChannelSet = sChannelSet & mod_Convert_LongToHexString((PiControllerControl1.pi_mco_P2EnCompInputSel_SelectedIndex() + 1), 1)
        ' Two digits, one per controller, in the order built above.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP097_SelValue2CompP2Comp", sChannelSet)
        '########################### Selectable Coefficients ###############################

        'Parameter Regler K
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP098_Selectable_KikP1", PiControllerControl1.f_sPI_Controller_CoeffSel())
        '*        *************
        'Parameter Regler Thresholds
        If (PiControllerControl1.pdCoeffSel_comp1_OnThr() < PiControllerControl1.pdCoeffSel_comp2_OnThr() And
            PiControllerControl1.pdCoeffSel_comp2_OnThr() < PiControllerControl1.pdCoeffSel_comp3_OnThr() And
            PiControllerControl1.pdCoeffSel_comp3_OnThr() < PiControllerControl1.pdCoeffSel_comp4_OnThr()
            ) Then
            'alles ok!
            mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP099_Selectable_KikP1Thresholds", PiControllerControl1.f_sPI_Controller_CoeffSelThrs())
        Else
            ' The chain compares the thresholds as signed values and needs strict increase, so 1,
            ' 2, 2, 3 is rejected. The And operator evaluates every comparison before deciding.
            ShowMessage.ShowMessage.ShowMsg("Please check if |OnThr1|<|OnThr2|<|OnThr3|<|OnThr4| and write the parameters again", ,
                                            "WRONG CoefficientsSelector thresholds", "Microsoft Sans Serif", 8)
            ' Leaves before FSP099 and every later record, including FSP090 through FSP106 and the
            ' DAC write. The device then holds a partial update until the user corrects the
            ' thresholds and writes again.
            Exit Sub
        End If


        '*        *************
        slPassiveComparatorParameter = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Same layout as the input mux: positions 0 to 3 are Adder1 summand 1 and 2, then Adder2
        ' summand 1 and 2.
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(2, muxc_Adder2Summand1.pbInvertedOutput)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(3, muxc_Adder2Summand2.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP090_AdderSourceSelectionMultiplexer",
                                            mod_Convert_LongToHexString(slPassiveComparatorParameter, 2) & muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue() &
                                            muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue() & muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue() &
                                            muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue())

        ' Adder2 limits come before the first adder's limits, matching the high-to-low field order
        ' used by the multiplexer records.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP091_AdderLimits", mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits() & mmc_Adder.f_sFSPxxx_MinMaxValue_24Bits())

        'FSP095_ComparatorControl
        'FSP100_V5_ComparatorLimits
        'FSP101_Degauss_Comparator
        'FSP102_PWM_FDrive_ComparatorLimits
        'FSP103_PWM_FDrive_ComparatorLimits
        'FSP105_IGBT_AlternateSetValue
        'FSP106_EnergyRecoverLimitation_CurrentDriveValue

        '*        *************
        '* Komparatorkontrolle Output
        slPassiveComparatorParameter = mod_Functions_GenerateBitValue(0, PiControllerControl1.pbIPartDisableComparatorActive)
        ' Positions 0 and 1 hold controller 1's comparators and positions 7 and 8 hold controller
        ' 2's. Positions 2, 4, 6 and 9 are never set here.
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(1, PiControllerControl1.pbP2PartComparatorActive)
        ' Position 3 is the V5/V6 comparator. Its limits are sent right after this record as
        ' FSP100.
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(3, V5V6ComparatorControl.pbchk_ComparatorActivated)
        ' Position 5 is the degauss comparator, whose limits follow as FSP101.
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(5, DegaussTreshholdComparatorControl.pbchk_ComparatorActivated)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(7, PiControllerControl2.pbIPartDisableComparatorActive)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(8, PiControllerControl2.pbP2PartComparatorActive)
        ' Position 10 enables the energy-recovery comparator configured by FSP106.
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(10, ERLControl.pbchk_ComparatorActivated)
        ' Positions 11 and 12 switch each controller to its static output value. The limits for
        ' these go out in FSP102 and FSP103.
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(11, PiControllerControl1.pbStaticValueOutActive)
        slPassiveComparatorParameter = slPassiveComparatorParameter + mod_Functions_GenerateBitValue(12, PiControllerControl2.pbStaticValueOutActive)
        ' The highest position used is 12, so the value stays at or below &H1FFF and fits the four
        ' hex digits requested.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP095_ComparatorControl", mod_Convert_LongToHexString(slPassiveComparatorParameter, 4))

        ' Written only after the FSP095 enable bits, so it follows the comparator control record
        ' in the queue.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP100_V5_ComparatorLimits", V5V6ComparatorControl.f_sFSPxxx_ComparatorLimits())
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP101_Degauss_Comparator", DegaussTreshholdComparatorControl.f_sFSPxxx_ComparatorLimits())


        '*        *************
        '* statische Stromvorgaben
        '* statischer Wert       = F-Drive in mA  => F-Drive = I-Drive - 1000mA Offset
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP102_PWM_FDrive_ComparatorLimits", PiControllerControl1.f_sStaticValue_ComparatorThresholds())
        ' Controller 2's static-value thresholds go to FSP103, the second register of the pair.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP103_PWM_FDrive_ComparatorLimits", PiControllerControl2.f_sStaticValue_ComparatorThresholds())

        ' Fixed alternate set value taken from UStaticValueControl.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP105_IGBT_AlternateSetValue", UStaticValueControl.f_sFSPxxx_Value())

        '*        *************
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP106_EnergyRecoverLimitation_CurrentDriveValue", ERLControl.f_sFSPxxx_ComparatorLimits())

        ' The DAC mux, gain and offset records are appended last. They therefore share this
        ' method's early exit on bad thresholds.
        btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click()

    End Sub
    ''' <summary>
    ''' Queues the scope display settings before the scope configuration. Both calls are delegated
    ''' to UserControl_MFUintScope.
    ''' </summary>
    Private Sub SendInternalScopeParameters()
        UserControl_MFUintScope.FSP114_WriteTFTSettings()
        UserControl_MFUintScope.FSP116_WriteConfiguration()

    End Sub
#End Region

#Region "Configuration Tab"
    ''' <summary>
    ''' Runs both as the button handler and as a direct call from SendControllerConfTabParameters.
    ''' The payload is "0000" followed by multiplier 2 and then multiplier 1.
    ''' </summary>
    Private Sub WriteDifferenceMultiplierSettingsIntoMFURAM_Click() Handles btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM.Click
        ' -1 bis 1 oder -10 bis 10   => Ausgangsstufe
        ' Instanz 1 Multiplikation der Differenz mit -0,5 bis -8
        ' Instanz 2 Multiplikation der Differenz mit 0,5 bis 8

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP061_DifferenceCalculatorMultiplier", "0000" & DifferenceMultiplierControl2.f_sMultiplierAsHexValue() & DifferenceMultiplierControl1.f_sMultiplierAsHexValue())

    End Sub
    ''' <summary>
    ''' Scales a factor by 2^20 and returns the product as a whole number. For example, a factor of
    ''' 1.5 gives 1572864 (&amp;H180000), and the implicit Double-to-Long conversion rounds any
    ''' fraction.
    ''' </summary>
    Private Function CalculateDCCTCorrectionFactorForParameters(ByVal DCCT_Factor As Double) As Long
        CalculateDCCTCorrectionFactorForParameters = DCCT_Factor * (2 ^ 20)
    End Function
#End Region
#Region "General Tab"
    Private Sub Start_BuildChecksumOverAllWRParameterData()
        ' The accumulator is zeroed first so that a new checksum never includes values from an
        ' earlier run.
        FriendGlobal_lBuildChecksumOverAllWRParameterData = 0

        ' Bit 7 of FSP013 is cleared before FriendGlobal_bBuildChecksum is raised. This change
        ' therefore happens while the flag is still False.
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, False)
        FriendGlobal_bBuildChecksum = True
    End Sub
    Private Sub StopAndWrite_BuildChecksumOverAllWRParameterData()
        ' The flag is dropped before bit 7 is set again and before the checksum record is queued.
        ' Both of those writes fall outside the window in which the flag is True.
        FriendGlobal_bBuildChecksum = False
        mod_General_FSP_BitManipulation(0, 0, "FSP013_PeripheralConfig", 7, True)
        ' The accumulated value is sent as six hex digits. The two methods must be called as a
        ' pair, with the parameter writes between them.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP058_ParameterChecksumValue", mod_Convert_LongToHexString(FriendGlobal_lBuildChecksumOverAllWRParameterData, 6))
    End Sub
#End Region
#Region "UI-statische"
    ''' <summary>
    ''' Serves as both a button handler and the final step of SendControllerConfTabParameters. It
    ''' sends the DAC source mux first and then gain and offset for all four channels.
    ''' </summary>
    Private Sub btn_MFUModuleWriteDACConfiguartionIntoMFURAM_Click() Handles btn_MFUModuleWriteDACConfiguartionIntoMFURAM.Click
        Dim lInvertedOutputBits As Long = 0

        ' Positions 0 to 3 are the inversion flags of DAC1 to DAC4. Their sum forms the two-digit
        ' prefix of FSP110.
        lInvertedOutputBits = mod_Functions_GenerateBitValue(0, MuxControlDAC1.pbInvertedOutput)
        lInvertedOutputBits = lInvertedOutputBits + mod_Functions_GenerateBitValue(1, MuxControlDAC2.pbInvertedOutput)
        lInvertedOutputBits = lInvertedOutputBits + mod_Functions_GenerateBitValue(2, MuxControlDAC3.pbInvertedOutput)
        lInvertedOutputBits = lInvertedOutputBits + mod_Functions_GenerateBitValue(3, MuxControlDAC4.pbInvertedOutput)
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP110_DACxSourceSelectionMultiplexer",
                                            mod_Convert_LongToHexString(lInvertedOutputBits, 2) & MuxControlDAC4.f_sMuxSelectedIndexAsHexValue() & MuxControlDAC3.f_sMuxSelectedIndexAsHexValue() & MuxControlDAC2.f_sMuxSelectedIndexAsHexValue() & MuxControlDAC1.f_sMuxSelectedIndexAsHexValue())


        ' Each gain is scaled by 2^22 and sent as six hex digits, so a gain of 1.0 becomes 4194304
        ' (&H400000) and 0.5 becomes &H200000. Each offset uses the same conversion parameters as
        ' the set values. Channels are packed from 4 down to 1, gain before offset.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0,
                                        "FSP111_DACGain_Offset",
                                        mod_Convert_LongToHexString((mod_Convert_StringToDouble(tbo_DACGain_4.Text)) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_4.Text), 6, 11, -11, 32, 5.122274161577754E-09) &
                                        mod_Convert_LongToHexString((mod_Convert_StringToDouble(tbo_DACGain_3.Text)) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_3.Text), 6, 11, -11, 32, 5.122274161577754E-09) &
                                        mod_Convert_LongToHexString((mod_Convert_StringToDouble(tbo_DACGain_2.Text)) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_2.Text), 6, 11, -11, 32, 5.122274161577754E-09) &
                                        mod_Convert_LongToHexString((mod_Convert_StringToDouble(tbo_DACGain_1.Text)) * 2 ^ 22, 6) & mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_DACOffset_1.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub
    ''' <summary>
    ''' A single handler serves all four gain boxes. The channel label is the name minus its first
    ''' four characters, so "tbo_DACGain_3" becomes "DACGain_3".
    ''' </summary>
    Private Sub tbo_DAC_x_Gain_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACGain_1.Leave,
                                                                                                           tbo_DACGain_2.Leave,
                                                                                                           tbo_DACGain_3.Leave,
                                                                                                           tbo_DACGain_4.Leave
        Dim t_TBox As TextBox
        Dim sAnalogChannel As String

        t_TBox = DirectCast(sender, TextBox)

        sAnalogChannel = Microsoft.VisualBasic.Right(t_TBox.Name, Len(t_TBox.Name) - 4)

        ' Skipped while bFormCompletelyLoaded is False, so text assigned during loading is not
        ' range-checked or reformatted.
        If (bFormCompletelyLoaded = True) Then
            ' The text is replaced by the result of the range check against cdMinDACGainValue and
            ' cdMaxDACGainValue, formatted as "0.0000".
            t_TBox.Text = mod_Strings_CheckAndFormatValue(t_TBox.Text, cdMaxDACGainValue, cdMinDACGainValue, "The " & sAnalogChannel & " value must not", "", "0.0000", "DAC " & sAnalogChannel, False)
        End If
    End Sub

#Region "UserControl_DAC_Offset_Gain_changed"
    ''' <summary>
    ''' Mirrors the gain handler but checks the offset range. The label comes from the box name, so
    ''' "tbo_DACOffset_2" becomes "DACOffset_2".
    ''' </summary>
    Private Sub tbo_DAC_x_Offset_TextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_DACOffset_1.Leave,
                                                                                                           tbo_DACOffset_2.Leave,
                                                                                                           tbo_DACOffset_3.Leave,
                                                                                                           tbo_DACOffset_4.Leave
        Dim t_TBox As TextBox
        Dim sAnalogChannel As String

        t_TBox = DirectCast(sender, TextBox)

        sAnalogChannel = Microsoft.VisualBasic.Right(t_TBox.Name, Len(t_TBox.Name) - 4)

        If (bFormCompletelyLoaded = True) Then
            ' The offset bounds come from cdMinDACOffsetValue and cdMaxDACOffsetValue, and the
            ' text is formatted to four decimals.
            t_TBox.Text = mod_Strings_CheckAndFormatValue(t_TBox.Text, cdMaxDACOffsetValue, cdMinDACOffsetValue, "The " & sAnalogChannel & " value must not", "", "0.0000", "DAC " & sAnalogChannel, False)
        End If
    End Sub

#End Region

#Region "UserControl-Controller"

    ''' <summary>
    ''' Each set-value button sends its register immediately, outside the bulk write and the
    ''' checksum bracket. It uses the same conversion parameters as the DAC offsets.
    ''' </summary>
    Private Sub ControllerSendSetValueA_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueA.Click

        ' The box text is converted as it currently stands. Only the Leave handler below limits it
        ' to the ±11 range.
        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP030_SetValue_A", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueA.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub
    Private Sub ControllerSendSetValueB_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueB.Click

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP031_SetValue_B", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueB.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub
    Private Sub ControllerSendSetValueC_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueC.Click

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP032_SetValue_C", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueC.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub
    Private Sub ControllerSendSetValueD_Click(sender As Object, e As EventArgs) Handles btn_ControllerConfiguration_SendSetValueD.Click

        mod_Events_WriteIntoUSBSendBuffer("WR", 0, 0, "FSP033_SetValue_D", mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ControllerSetValueD.Text), 6, 11, -11, 32, 5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' All four set-value boxes share this handler. "tbo_ControllerSetValueC" yields the label
    ''' "ControllerSetValueC".
    ''' </summary>
    Private Sub ControllerSetValueX_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ControllerSetValueA.Leave,
                                                                                                       tbo_ControllerSetValueB.Leave,
                                                                                                       tbo_ControllerSetValueC.Leave,
                                                                                                       tbo_ControllerSetValueD.Leave
        Dim t_TBox As TextBox
        Dim sAnalogChannel As String

        t_TBox = DirectCast(sender, TextBox)

        sAnalogChannel = Microsoft.VisualBasic.Right(t_TBox.Name, Len(t_TBox.Name) - 4)

        If (bFormCompletelyLoaded = True) Then
            ' Limits the value to -11.0 through 11.0 with two decimals and unit "V". These bounds
            ' match the 11 and -11 arguments used when the value is sent.
            t_TBox.Text = mod_Strings_CheckAndFormatValue(t_TBox.Text, 11.0, -11.0, "The set value must not", "V", "0.00", sAnalogChannel, False)
        End If
    End Sub

#End Region
#End Region
#Region "Check HW Configuration and Checksum Verifivation"
    ''' <summary>
    ''' Builds one six-hex-digit record per occupied slot of the 11 x 8 module table: USI (1
    ''' digit), module (1), class (2), subclass (2). USI 2, module 3, class 5 and subclass 18
    ''' give "230512". Slots with module type number 0 are skipped, and an empty table yields "".
    ''' </summary>
    Private Function CalcHWConfigVerification() As String
        ' Records are appended in USI-major order, so USI 1 with modules 1 to 8 comes first. USI
        ' 11 is formatted as the single digit "B".
        Dim sHWConfigVerification As String = ""


        For iUSINr As Int16 = 1 To 11
            For iModuleNr As Int16 = 1 To 8
                If (Not FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iPCAModuleTypeNumber = 0) Then

                    sHWConfigVerification = sHWConfigVerification & mod_Convert_LongToHexString(iUSINr, 1) & mod_Convert_LongToHexString(iModuleNr, 1) &
                      mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleClass, 2) &
                      mod_Convert_LongToHexString(FriendGlobal_strctModuleInfo(iUSINr, iModuleNr).MinRequirementsForPCA.iModuleSubClass, 2)
                End If
            Next
        Next
        ' ############################################################################

        Return sHWConfigVerification
    End Function
#End Region

#Region "TabControl_TabRemoteControl_Handles / are changed"

    ''' <summary>
    ''' Reading FSP013 on entry to the remote-control tab refreshes the peripheral configuration
    ''' shown there. Switching to any other tab queues nothing.
    ''' </summary>
    Private Sub TabRemoteContol_SelectIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl.SelectedIndexChanged

        ' Names are compared, not tab objects.
        If (TabControl.SelectedTab.Name = TabRemoteControl.Name) Then
            ' A read request carries an empty payload.
            mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP013_PeripheralConfig", "")
        End If
    End Sub

#End Region

#Region "DataLogger"
    ''' <summary>
    ''' The list holds 27 entries starting with "Disabled" and is handed to the data logger control.
    ''' Some entries carry a trailing space, such as "ActualValue B ", and none of the checks in
    ''' DataLogger_RecordData depend on it.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim Sources As New List(Of String)
        Sources.Clear()
        Sources.Add("Disabled")
        Sources.Add("Temperature environment")
        Sources.Add("Temperature DCDC conv.")
        Sources.Add("Temperature regulator")
        Sources.Add("+1,2V supply")
        Sources.Add("+2,5V supply")
        Sources.Add("+3,3V supply")
        Sources.Add("+5,0V supply")
        Sources.Add("+12,0V supply")
        Sources.Add("-12,0V supply")
        Sources.Add("PAD1 supply")
        Sources.Add("PAD2 supply")
        Sources.Add("ActualValue A")
        Sources.Add("ActualValue B ")
        Sources.Add("Controller1 SetValue")
        Sources.Add("Controller1 ActualValue ")
        Sources.Add("Controller1 SetValueDeviation")
        Sources.Add("Controller1 P_Output")
        Sources.Add("Controller1 I_Output")
        Sources.Add("Controller1 PI_Output")
        Sources.Add("Controller2 SetValue")
        Sources.Add("Controller2 ActualValue")
        Sources.Add("Controller2 SetValueDeviation")
        Sources.Add("Controller2 P_Output")
        Sources.Add("Controller2 I_Output")
        Sources.Add("Controller2 PI_Output")
        Sources.Add("AdderSumOut")

        ' The new list replaces whatever the control held before.
        UserControl_DataLogger.plstDataLoggerEntrys = Sources

    End Sub
    ''' <summary>
    ''' Queues read requests for every logger slot that is in use and belongs to this form. This
    ''' only happens while ProjectWideVariables.bDataLoggerCapturesData is True.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer

        If (ProjectWideVariables.bDataLoggerCapturesData = True) Then
            ' Slots 1 to 20 are scanned independently. Two slots of the same group queue the same
            ' reads twice.
            For i = 1 To 20
                ' The slot qualifies only if this form's Name contains the owner text stored for
                ' that slot.
                If (FriendGlobal_strctDataLogger(i).bDLChannelInUse = True And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) = True) Then
                    ' The first branch that matches wins, using InStr with the project's compare
                    ' mode. "Controller1 ActualValue" contains "Controller", so it skips the
                    ' ActualValue branch and takes the Controller1 one.
                    If (InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "supply") > 0) Then
                        ' Every entry containing "supply", including "PAD1 supply", reads the
                        ' shared supply register.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP050_SupplyMonitoring", "")

                    ElseIf (InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Temperature") > 0) Then

                        ' All three temperature channels map to the single FSP053 read.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP053_ModuleTemperatures", "")

                    ElseIf (InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "ActualValue") > 0 And InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Controller") = 0) Then
                        ' The A and B actual values are read together whichever of the two is
                        ' selected.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP020_ActualValue_A", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP021_ActualValue_B", "")

                    ElseIf (InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Controller1") > 0) Then
                        ' All five reads are queued for any Controller1 channel, including the
                        ' adder sum. "Disabled" and "AdderSumOut" match no branch, so they queue
                        ' nothing.
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP071_Controller1_SetValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP072_Controller1_ActualValue", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP077_Controller_Values", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP076_Controller1_SetValueDeviation", "")
                        mod_Events_WriteIntoUSBSendBuffer("RD", 0, 0, "FSP092_AdderSumOut", "")

                    ElseIf (InStr(FriendGlobal_strctDataLogger(i).sDLCurrentChannelName, "Controller2") > 0) Then
                        ' Controller2 channels read the 081 to 087 registers plus the shared adder
                        ' sum.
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

#End Region

End Class
End Namespace
