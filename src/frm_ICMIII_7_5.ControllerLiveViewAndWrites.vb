' Queues configuration writes and data-logger reads for one module from the controller, PWM,
' Ud-correction, on-board ADC, high-speed return channel and water-flow tabs of the form. Every
' transfer goes through mod_Events_WriteIntoUSBSendBuffer with "WR" or "RD", the USI and module
' numbers from strctModulePosition, a register name and, for writes, a hex payload. Each payload
' is built by concatenating the hex getters of the tab's user controls in a fixed field order.
' Button handlers only start a sequence; SendControllerConfigTabParameters queues the whole
' controller and PWM set and may stop to ask for a default charging time or default PWM limits.
' The live-view check boxes push one flag into the display controls of their tab, and
' DataLogger_Init supplies the channel names whose substrings DataLogger_RecordData later matches
' to choose which registers to read.
Imports Power_Config_Advanced.mod_Variables
Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables
Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Constants.ProjectWideConstants
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Convert
Imports Power_Config_Advanced.mod_Strings
Imports ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IpsModuleName, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Mirrors the check box state into its own colour and caption and into pbLiveViewEnabled of
    ''' each controller-tab display control listed below, so all of them switch together; a display
    ''' control that is not in this list is not switched.
    ''' </summary>
    Private Sub chk_ControllerLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_ControllerLiveView.CheckedChanged

        ' sender is cast directly with CType, so this handler expects to be raised by a CheckBox;
        ' any other sender would throw InvalidCastException.
        Dim lchk_Buffer As CheckBox = CType(sender, CheckBox)

        If lchk_Buffer.Checked Then
            ' Colour and caption both follow the checked state on every change, so whatever
            ' caption the designer set is replaced after the first change.
            lchk_Buffer.BackColor = cColorLightGreen
            lchk_Buffer.Text = "Live View Enabled"
        Else
            lchk_Buffer.BackColor = cColorLightCoral
            lchk_Buffer.Text = "Live View Disabled"
        End If

        ' Each controller has a set-value and an actual-value multiplexer; both get the same flag
        ' so the pair is always displayed in step.
        muxc_SetValueC1.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_ActualValueC1.pbLiveViewEnabled = lchk_Buffer.Checked

        muxc_SetValueC2.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_ActualValueC2.pbLiveViewEnabled = lchk_Buffer.Checked

        muxc_SetValueC3.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_ActualValueC3.pbLiveViewEnabled = lchk_Buffer.Checked

        ' Difference multipliers, PI controllers, adders, Ud correction and PWM set-value
        ' multiplexers follow the same pattern, each receiving the same checked state.
        dmc_DifferenceMultiplierControl1.pbLiveViewEnabled = lchk_Buffer.Checked
        dmc_DifferenceMultiplierControl2.pbLiveViewEnabled = lchk_Buffer.Checked
        dmc_DifferenceMultiplierControl3.pbLiveViewEnabled = lchk_Buffer.Checked

        picc_PIController1.pbLiveViewEnabled = lchk_Buffer.Checked
        picc_PIController2.pbLiveViewEnabled = lchk_Buffer.Checked
        picc_PIController3.pbLiveViewEnabled = lchk_Buffer.Checked

        muxc_Adder1Summand1.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_Adder1Summand2.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_Adder2Summand1.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_Adder2Summand2.pbLiveViewEnabled = lchk_Buffer.Checked

        mmc_Adder1.pbLiveViewEnabled = lchk_Buffer.Checked
        mmc_Adder2.pbLiveViewEnabled = lchk_Buffer.Checked

        ' Ud correction has a 0 and a 90 path, each with a correction control and two
        ' multiplexers; all six are switched here.
        udcc_UdCorrectionControl0.pbLiveViewEnabled = lchk_Buffer.Checked
        udcc_UdCorrectionControl90.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_UdCorrection_0_CtrlValue.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_UdCorrection_0_ActualValue.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_UdCorrection_90_CtrlValue.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_UdCorrection_90_ActualValue.pbLiveViewEnabled = lchk_Buffer.Checked


        ' The PWM set-value multiplexers for the 0 and 90 outputs come last; pwmc_PWM1 itself is
        ' not given a live-view flag in this handler.
        muxc_PWMSetValue_0.pbLiveViewEnabled = lchk_Buffer.Checked
        muxc_PWMSetValue_90.pbLiveViewEnabled = lchk_Buffer.Checked

    End Sub

    ''' <summary>
    ''' Queues a write of the A set value to register FSP030_SetValue_A; the parameterless signature
    ''' works with Handles because Visual Basic lets an event handler drop arguments it does not
    ''' use.
    ''' </summary>
    Private Sub btn_SendSetValueA_Click() Handles btn_SendSetValueA.Click

        ' Runs the Leave validation first with the text box as sender, so the text is checked and
        ' reformatted against the 11 and -11 limits before it is converted; e is Nothing, which
        ' the Leave handler never reads.
        tbo_SetValueX_Leave(tbo_SetValueA, Nothing)

        ' The text is parsed to a Double and converted to a hex payload with the arguments 6, 11,
        ' -11, 32 and a fixed scale factor; the 11 and -11 match the limits used by the Leave
        ' check, so changing the allowed range means changing this call, the B handler and the
        ' Leave handler together.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP030_SetValue_A", _
                                          mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueA.Text), _
                                                                        6, _
                                                                        11, _
                                                                        -11, _
                                                                        32, _
                                                                        5.122274161577754E-09))

    End Sub

    ''' <summary>
    ''' Same sequence as the A button, for register FSP031_SetValue_B with identical conversion
    ''' arguments.
    ''' </summary>
    Private Sub btn_SendSetValueB_Click() Handles btn_SendSetValueB.Click

        ' Normalises tbo_SetValueB through the shared Leave handler before its text is read below.
        tbo_SetValueX_Leave(tbo_SetValueB, Nothing)

        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                        strctModulePosition.iUSINr, _
                                        strctModulePosition.iModuleNr, _
                                        "FSP031_SetValue_B", _
                                        mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_SetValueB.Text), _
                                                                        6, _
                                                                        11, _
                                                                        -11, _
                                                                        32, _
                                                                    5.122274161577754E-09))
    End Sub

    ''' <summary>
    ''' Shared Leave handler for both set-value boxes; it derives the display name from the control
    ''' name, so renaming a text box changes the wording of its validation message.
    ''' </summary>
    Private Sub tbo_SetValueX_Leave(sender As Object, e As EventArgs) Handles tbo_SetValueA.Leave, tbo_SetValueB.Leave
        Dim ltbo_Buffer As TextBox
        Dim lstr_Buffer As String
        ltbo_Buffer = CType(sender, TextBox)

        ' Drops the four-character prefix "tbo_" from the control name, for example
        ' "tbo_SetValueA" gives "SetValueA", which is used in the message text and passed again as
        ' the next-to-last argument.
        lstr_Buffer = mod_Functions_StringRight(ltbo_Buffer.Name, ltbo_Buffer.Name.Length - "tbo_".Length)
        ' Leave can fire while the form is still being filled; the check is skipped until
        ' bFormCompletelyLoaded is set, so no validation message appears during loading.
        If bFormCompletelyLoaded Then
            ' The text box receives whatever mod_Strings_CheckAndFormatValue returns, with 11 and
            ' -11 as limits, "V" as unit and "0.00" as format, so both send buttons read the
            ' formatted text rather than the raw input.
            ltbo_Buffer.Text = mod_Strings_CheckAndFormatValue(ltbo_Buffer.Text, _
                                                                11, _
                                                                -11, _
                                                                "The """ & lstr_Buffer & """ must not", _
                                                            "V", _
                                                        "0.00", lstr_Buffer, False)
        End If
    End Sub

    ''' <summary>
    ''' Button entry for the controller tab; all work is done in SendControllerConfigTabParameters,
    ''' which is Friend and can therefore also be called from elsewhere in the assembly.
    ''' </summary>
    Private Sub btn_WriteControllerConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteControllerConfigurationIntoModuleRAM.Click

        SendControllerConfigTabParameters()

    End Sub

    ''' <summary>
    ''' Queues, in this order, the blocking and charging times, the controller 3, controller 1,
    ''' adder 1, controller 2 and adder 2 blocks, the Ud correction block, the optic output
    ''' selection and the PWM block (config, phase shift twice, config word, limits, inhibit value).
    ''' Each call only adds a command to the USB send buffer; nothing is read back here. Two message
    ''' boxes can interrupt the sequence, one for a missing charging time and one for PWM limits
    ''' that are both zero; answering No to either still lets the remaining writes go out with the
    ''' current values.
    ''' </summary>
    Friend Sub SendControllerConfigTabParameters()
        ' llngBuffer is reused for every bit field below and overwritten by each first assignment,
        ' except at the PWM mode flags where it is explicitly reset to 0 before adding.
        Dim llngBuffer As Long = 0
        ' lstrBuffer is reused for the Ud correction values and for assembling the PWM
        ' configuration word.
        Dim lstrBuffer As String = String.Empty

        'First test if a charging time is set, otherwise the power supply can not be switched on
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' Only a value of 0 or below triggers the question; the default button is No, so
            ' pressing Enter keeps the current value and the FSP060 write below sends it
            ' unchanged.
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
                                                   "Should a standard charging time of 5 seconds be entered?", _
                                                   ShowMsgImage.Question, _
                                                   ShowMsgButtons.YesNo, _
                                                   ShowMsgDefaultButton.Button2, _
                                                   "No charging time is defined") = DialogResult.Yes Then
                ' The integer 5 is converted to the text "5", so the FSP060 write below already
                ' picks up the new charging time.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        ' FSP060 packs four fields, each converted with width 2, from left to right: reclosing
        ' blocking time, blocking time before controller enable, a constant 1, and charging time.
        ' The text boxes are read as integers, so a non-numeric entry is sent as whatever
        ' mod_Convert_StringToInteger returns for it.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP060_ValCounter", _
                                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeForReclosing.Text), 2) & _
                                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_BlockingTimeBeforeControllerEnables.Text), 2) & _
                                            mod_Convert_LongToHexString(System.Convert.ToInt32(1), 2) & _
                                            mod_Convert_LongToHexString(mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text), 2))
        '        00      00      FF          3C                  16 (3C .... 96 Sekunden, FF=1, 00, 00)

        'Set Controller3 parameters
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP061_Controller_3_InputSourceSelectionMultiplexer", _
                                            muxc_ADCSelectActualValueC3.f_sMuxSelectedIndexAsHexValue & "0" & _
                                            muxc_ActualValueC3.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_SetValueC3.f_sMuxSelectedIndexAsHexValue) 'input source selection
        '        00      00      FF          22                  53

        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP062_Controller_3_DifferenceCalculatorMultiplier", _
                                          dmc_DifferenceMultiplierControl3.f_sMultiplierAsHexValue) 'Difference multiplier (11 bit)
        'This multilpier describes the multiplicator for the value you get out of the DAC
        '        00      00      00      55 55
        '        00      00      00      00 00
        '        00      00      00      AA AA
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP063_Controller_3_PI_Settings", _
                                            picc_PIController3.f_sPI_ControllerSettings) 'set freq and gain for controller
'    45 = 0.1Hz and 0.1 gain (        00    00 83 00 28 )
'    5D_00_28_ Position Controller 1.0Hz and Verstärkung (0.4, erghöht Stabilität gegenüber 5d_00_15)
'    00_00_28_ Controller für Gatetreiber
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP065_Controller_3_Limits", _
                                            picc_PIController3.f_sPI_ControllerUoLimits) '00002BC0
        ' Controller 3 ends with its comparator thresholds, the I-disable thresholds followed by
        ' the P2-enable thresholds. Its multiplexer word above has a literal "0" where controllers
        ' 1 and 2 put their output-inversion bits, so for controller 3 only the three source
        ' selections are encoded.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP067_Controller_3_ComparatorLimits", _
                                            picc_PIController3.f_sI_DisableComparatorThresholds & picc_PIController3.f_sP2_EnableComparatorThresholds) '0A0A

        'Set Controller1 parameters
        llngBuffer = mod_Functions_GenerateBitValue(0, muxc_SetValueC1.pbInvertedOutput)
        ' The set-value inversion flag goes to position 0 and the actual-value inversion flag to
        ' position 1 of one combined value, which the multiplexer write places between the ADC
        ' selection and the source selections.
        llngBuffer = llngBuffer + mod_Functions_GenerateBitValue(1, muxc_ActualValueC1.pbInvertedOutput)

        ' Field order is ADC selection, inversion bits (width 1), actual-value source, set-value
        ' source; controller 2 below uses exactly the same layout, so a layout change must be
        ' applied to both.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP070_Controller_1_InputSourceSelectionMultiplexer", _
                                            muxc_ADCSelectActualValueC1.f_sMuxSelectedIndexAsHexValue & _
                                            mod_Convert_LongToHexString(llngBuffer, 1) & _
                                            muxc_ActualValueC1.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_SetValueC1.f_sMuxSelectedIndexAsHexValue) 'input source selection
        '        08      00      55          31                  69
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP071_Controller1_DifferenceCalculatorMultiplier", _
                                          dmc_DifferenceMultiplierControl1.f_sMultiplierAsHexValue) 'Difference multiplier (11 bit)
        'This multilpier describes the multiplicator for the value you get out of the DAC
        '        00      00      00      55 55
        '        00      00      00      00 00
        '        00      00      00      AA AA
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP072_Controller1_PI_Settings", _
                                            picc_PIController1.f_sPI_ControllerSettings) 'set freq and gain for controller
'    45 = 0.1Hz and 0.1 gain (        00    00 83 00 28 )
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP073_Controller1_Limits", _
                                            picc_PIController1.f_sPI_ControllerUoLimits) '00002BC0
        ' Controller 1 ends like controller 3: I-disable thresholds then P2-enable thresholds,
        ' both taken from picc_PIController1.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP074_Controller1_ComparatorLimits", _
                                            picc_PIController1.f_sI_DisableComparatorThresholds & picc_PIController1.f_sP2_EnableComparatorThresholds) '0A0A

        'Adder1Summand1 setup
        llngBuffer = mod_Functions_GenerateBitValue(0, muxc_Adder1Summand1.pbInvertedOutput)
        ' Adder 1 has inversion flags for both summands, summand 1 at position 0 and summand 2 at
        ' position 1.
        llngBuffer = llngBuffer + mod_Functions_GenerateBitValue(1, muxc_Adder1Summand2.pbInvertedOutput)

        ' The inversion field is written with width 2 and comes first; the summand sources then
        ' follow with summand 2 before summand 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP077_Adder_1_SourceSelectMux", _
                                            mod_Convert_LongToHexString(llngBuffer, 2) & _
                                            muxc_Adder1Summand2.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_Adder1Summand1.f_sMuxSelectedIndexAsHexValue) '00660000
        ' Adder 1 limits come as one preformatted string from mmc_Adder1.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP078_Adder_1_Limits", _
                                            mmc_Adder1.f_sFSPxxx_MinMaxValue_24Bits) '00007FFF7FFF

        'Set Controller2 parameters
        llngBuffer = mod_Functions_GenerateBitValue(0, muxc_SetValueC2.pbInvertedOutput)
        ' Same bit layout as controller 1: set-value inversion at position 0, actual-value
        ' inversion at position 1.
        llngBuffer = llngBuffer + mod_Functions_GenerateBitValue(1, muxc_ActualValueC2.pbInvertedOutput)

        ' Same field order as FSP070, using the controller 2 multiplexers.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP080_Controller_2_InputSourceSelectionMultiplexer", _
                                            muxc_ADCSelectActualValueC2.f_sMuxSelectedIndexAsHexValue & _
                                            mod_Convert_LongToHexString(llngBuffer, 1) & _
                                            muxc_ActualValueC2.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_SetValueC2.f_sMuxSelectedIndexAsHexValue) 'input source selection
        '        08      00      55          31                  69
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP081_Controller2_DifferenceCalculatorMultiplier", _
                                          dmc_DifferenceMultiplierControl2.f_sMultiplierAsHexValue) 'Difference multiplier (11 bit)
        'This multilpier describes the multiplicator for the value you get out of the DAC
        '        00      00      00      55 55
        '        00      00      00      00 00
        '        00      00      00      AA AA
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP082_Controller2_PI_Settings", _
                                            picc_PIController2.f_sPI_ControllerSettings) 'set freq and gain for controller
'    45 = 0.1Hz and 0.1 gain (        00    00 83 00 28 )
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP083_Controller2_Limits", _
                                            picc_PIController2.f_sPI_ControllerUoLimits) '00002BC0
        ' Comparator thresholds for controller 2, I-disable first, as for the other two
        ' controllers.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP084_Controller2_ComparatorLimits", _
                                            picc_PIController2.f_sI_DisableComparatorThresholds & picc_PIController2.f_sP2_EnableComparatorThresholds) '0A0A
        'Adder2Summand2 setup
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP085_Adder_2_SourceSelectMux", _
                                            muxc_Adder2Summand2.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_Adder2Summand1.f_sMuxSelectedIndexAsHexValue) '0055 = Ud_Correction and CurrentSoftStart
        ' The adder 2 multiplexer word above has no inversion field, only summand 2 then summand
        ' 1; its limits follow here in the same preformatted form as adder 1.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP087_Adder_2_Limits", _
                                            mmc_Adder2.f_sFSPxxx_MinMaxValue_24Bits) '00007FFF7FFF

        'UdCorrection setup
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP090_Ud_Correction_Inputs_SourceSelectionMUX", _
                                            muxc_UdCorrection_90_CtrlValue.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_UdCorrection_90_ActualValue.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_UdCorrection_0_CtrlValue.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_UdCorrection_0_ActualValue.f_sMuxSelectedIndexAsHexValue) '00015555 = +5V Value And +5V SetValue
        ' For each Ud correction path the correction values are fetched first and the active flag
        ' is placed at position 0; the flag field, width 2, is then prepended to the values.
        lstrBuffer = udcc_UdCorrectionControl90.f_sFSPxxx_UdCorrectionValues
        ' Only the active flag is encoded in the control field, so every other bit of that field
        ' is sent as zero.
        llngBuffer = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl90.pbUdCorrectionActive)

        ' The 90 path is written before the 0 path, matching the order of its multiplexer fields
        ' in FSP090.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP091_Ud_Correction_90_ControlBitsAndSetValue", _
                                            mod_Convert_LongToHexString(llngBuffer, 2) & lstrBuffer) '00003F268880_3E_58B8. 01-00
        'If Ud is higher than 38, the correction will be done with 6883, if Ud is less than 38.5 the correction will be done with 3E58 (no differernce)
        lstrBuffer = udcc_UdCorrectionControl0.f_sFSPxxx_UdCorrectionValues
        ' Same layout for the 0 path, taken from udcc_UdCorrectionControl0.
        llngBuffer = mod_Functions_GenerateBitValue(0, udcc_UdCorrectionControl0.pbUdCorrectionActive)

        ' FSP092 gets the 0 path; FSP093 then concatenates the limits of the 90 path before those
        ' of the 0 path.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP092_Ud_Correction_0_ControlBitsAndSetValue", _
                                            mod_Convert_LongToHexString(llngBuffer, 2) & lstrBuffer) '00003F268880_3E_58B8. 01-00
        'If Ud is higher than 38, the correction will be done with 6883, if Ud is less than 38.5 the correction will be done with 3E58 (no differernce)
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP093_UdCorrection_Limits", _
                                            udcc_UdCorrectionControl90.f_sFSPxxx_MinMaxValue_24Bits & udcc_UdCorrectionControl0.f_sFSPxxx_MinMaxValue_24Bits) '0007FFFF0007FFFF

        ' The field of muxc_OptExtD14_OptSigSel precedes that of muxc_ICM_D63_OptSigSel in this
        ' register.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP107_LastOpticOutputDrivingCircuit", _
                                            muxc_OptExtD14_OptSigSel.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_ICM_D63_OptSigSel.f_sMuxSelectedIndexAsHexValue) 'input source = PWM(0) PWM(90)

        ' Configurations check for the PWM-CLEBT
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP108_PWM_CLEBT_Config", _
                                            pwmc_PWM1.f_sPWM_CLEBT_Config)
        ' The PLL values are recalculated before the phase-shift string is read, so FSP109 carries
        ' values derived from the current PWM settings.
        pwmc_PWM1.ps_CalcPLLValues()
        ' FSP109 is written twice: first with a trailing "00", then below with the mode flags in
        ' the same place; both writes carry the same phase-shift string.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP109_PWM_PhaseShift_Reconf", _
                                            pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & "00")

        ' Mode field: 16 is always added and 1 more when high-precision mode is active, giving 17
        ' with high precision and 16 without.
        llngBuffer = 0
        If pwmc_PWM1.pbHighPresicionModeActive Then
            llngBuffer = llngBuffer + System.Convert.ToInt32(1.0)
        End If
        llngBuffer = llngBuffer + System.Convert.ToInt32(16.0)

        ' Second FSP109 write; it is queued after the first, so the module receives the value with
        ' the zero field before the one with the mode flags.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP109_PWM_PhaseShift_Reconf", _
                                          pwmc_PWM1.f_sPWM_PLLPhaseShift_ReConfig & _
                                          mod_Convert_LongToHexString(llngBuffer, 2))
        'Reset Phaseshift
        pwmc_PWM1.ps_CalcPLLValues()

        ' The PWM configuration word is built right to left: starting from the 24-bit config
        ' string, each step prepends a field, giving "0", 90 source, inversion of the 0 set value,
        ' 0 source, config.
        lstrBuffer = pwmc_PWM1.f_sPWM_Config_23to0
        lstrBuffer = muxc_PWMSetValue_0.f_sMuxSelectedIndexAsHexValue & lstrBuffer
        ' Only the inversion of the 0 set-value multiplexer is encoded, as one width-1 field at
        ' position 0; the 90 multiplexer contributes its source only.
        lstrBuffer = mod_Convert_LongToHexString(mod_Functions_GenerateBitValue(0, muxc_PWMSetValue_0.pbInvertedOutput), 1) & lstrBuffer
        lstrBuffer = muxc_PWMSetValue_90.f_sMuxSelectedIndexAsHexValue & lstrBuffer
        ' The leading "0" fills the top field of the word.
        lstrBuffer = "0" & lstrBuffer

        ' FSP110 is queued before the limit check below, so its content never depends on the
        ' answer given there.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP110_PWM_Config", _
                                            lstrBuffer)

        'check if limits are set
        'the values are directly linkes with the modulation level!!!
        'test: if Min / Max than 0 then set default values for them
        If pwmc_PWM1.pdUoMaxValue = 0.0# And _
             pwmc_PWM1.pdUoMinValue = 0.0# Then
            'okay, normally the user should set them himself but...
            If ShowMessage.ShowMessage.ShowMsg("No PWM Limits set.", _
                   "Do you want to use the default value +/-10V?", _
                   ShowMsgImage.Question, _
                   ShowMsgButtons.YesNo, _
                   ShowMsgDefaultButton.Button2, _
                   "No PWM Limits set.") = DialogResult.Yes Then

                ' Yes sets symmetric limits of +10 and -10 on pwmc_PWM1 before f_sPWMLimits is
                ' read for FSP111.
                pwmc_PWM1.pdUoMaxValue = 10
                pwmc_PWM1.pdUoMinValue = -10

            Else
                'no, no default values
                ShowMessage.ShowMessage.ShowMsg("Please set your own PWM limits and send the parameters again", _
                   ShowMsgImage.Warning)

            End If
        End If

        ' FSP111 is queued on every path; after No on the prompt it carries the unchanged limits,
        ' both 0.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP111_PWMLimits", _
                                            pwmc_PWM1.f_sPWMLimits)

        ' The inhibit value is taken from pwmc_PWM1 already formatted; it is the last register
        ' queued by this method.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP112_PWMInhibitValue", _
                                            pwmc_PWM1.f_sPWMInhibitValue)

        llngBuffer = mod_Functions_GenerateBitValue(0, cc_ZeroCrossingModulation.pbchk_ComparatorActivated)
        lstrBuffer = mod_Convert_DoubleToHexString(mod_Convert_StringToDouble(tbo_ZeroCrossingModulation.Text), 4, 11, -11, 32, 5.122274161577754E-09)
        lstrBuffer = mod_Convert_LongToHexString(llngBuffer, 1) & lstrBuffer & _
                     muxc_ZeroCrossModulation_ActivationValue.f_sMuxSelectedIndexAsHexValue & _
                     cc_ZeroCrossingModulation.f_sFSPxxx_ComparatorLimits

    End Sub

    ''' <summary>
    ''' Queues FSP113 with the USI2 return-channel selection first and the USI1 selection second.
    ''' </summary>
    Private Sub WriteFSP113_HS_TransferChannelCfg()

        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP113_USIHighSpeedReturnChannelSourceSelectionMultiplexer", _
                                            muxc_USIHighSpeedReturnChannel_USI2.f_sMuxSelectedIndexAsHexValue & _
                                            muxc_USIHighSpeedReturnChannel_USI1.f_sMuxSelectedIndexAsHexValue)    '01          00     z.B. 0011
    End Sub

    ''' <summary>
    ''' Queues FSP124 offsets and FSP125 gains for the four on-board ADC channels, channel 4 first
    ''' and channel 1 last. Offset: text divided by 0.000335693359375, rounded by Convert.ToInt64,
    ''' narrowed to Int16 and printed as four hex digits; 1.0 gives 2979 or "0BA3", -1.0 gives
    ''' "F45D" in two's complement, and beyond about ±11 Convert.ToInt16 throws OverflowException.
    ''' Gain: value times 16384, rounded, printed in hex, padded and cut to its last four digits;
    ''' 1.0 gives "4000", 0.5 gives "2000", and 4.0 or more wraps because only the low 16 bits
    ''' remain.
    ''' </summary>
    Private Sub WriteICMOnBoardADC_Cfg()

        'OnBoard Temp Sensor: Delta Sigma Delta AD 7793
        'aktuelle Referenzspannung: Analog Devices ADR435
        ' . Different Output Voltages
        ' . 4.096 V Model Available
        ' . Ultralow Noise: 1.7 mV p-p (0.1 Hz to 10 Hz)
        ' . High Accuracy: ?0.06% Initial Accuracy
        ' . Low Power: 700 ?A Maximum Supply Current
        'Bit Gradient BGND 2018: 0.000335693359375 = 4.096V / 12200
        ' 4.096V /11200 = 0.000365625
        ' 4.096V /10800 = 0.00037925
        'Bit Gradient BGND 2017:  = 2.5 V / 14'000 = 0.00017857142857142857
        ' 2.5 V / 7450 = 0.00033557046979865774
        ' 2.5 V / 7448(ADR431) = 0.00033579386681267727
        ' 2.5 V / 6415(ADR434) = 0.0003897895559625877

        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP124_OnBoard_ADCUserOffset", _
                                            Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH4.Text) / 0.000335693359375)).ToString("X4") &
                                            Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH3.Text) / 0.000335693359375)).ToString("X4") &
                                            Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH2.Text) / 0.000335693359375)).ToString("X4") &
                                            Convert.ToInt16(Convert.ToInt64(Convert.ToDouble(tbo_OnBoardADC_UserOffsetCH1.Text) / 0.000335693359375)).ToString("X4")
                                            )


        'freq_Faktor max: 0,999969482421875
        '1 / 2^x
        '3FFFh
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                            strctModulePosition.iUSINr, _
                                            strctModulePosition.iModuleNr, _
                                            "FSP125_OnBoard_ADCUserGain", _
                                            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH4.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
                                            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH3.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
                                            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH2.Text) * 16384).ToString("X"), 8).Substring(4, 4) & _
                                            mod_Functions_StringRight("00000000" & Convert.ToInt64(mod_Convert_StringToDouble(tbo_OnBoardADC_UserGainCH1.Text) * 16384).ToString("X"), 8).Substring(4, 4)
                                            )
    End Sub

    ''' <summary>
    ''' Button entry that queues only FSP113; the controller and ADC registers are not written by
    ''' it.
    ''' </summary>
    Private Sub btn_WriteUSIHighSpeedConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.Click
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

    Private Sub btn_DefineHS_DummyModuleUSI_Connection_Click(sender As Object, e As EventArgs) Handles btn_DefineHS_DummyModuleUSI2.Click
        ' Only this form's Name is handed on; whatever setup follows is done by the mod_Events
        ' routine.
        mod_Events_ModuleCallToEnableDummyModuleUSIConnectionOnFrmSetup(Me.Name)
    End Sub

    ''' <summary>
    ''' Same colour and caption toggle as the controller live view, applied to the two water
    ''' measurement controls only.
    ''' </summary>
    Private Sub chk_WaterFlowLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_WaterFlowLiveView.CheckedChanged

        Dim lchk_Buffer As CheckBox = CType(sender, CheckBox)

        If lchk_Buffer.Checked Then
            lchk_Buffer.BackColor = cColorLightGreen
            lchk_Buffer.Text = "Live View Enabled"
        Else
            lchk_Buffer.BackColor = cColorLightCoral
            lchk_Buffer.Text = "Live View Disabled"
        End If


        WaterMeasurementControl01.pbLiveViewEnabled = lchk_Buffer.Checked
        WaterMeasurementControl02.pbLiveViewEnabled = lchk_Buffer.Checked



    End Sub

    ''' <summary>
    ''' Builds FSP101 and FSP055 from the SPI I/O extension module on each of the two SPI hub tab
    ''' pages plus the two water measurement controls, then queues both writes, FSP101 first.
    ''' </summary>
    Private Sub btn_WriteWaterflowConfigurationIntoModuleRAM_Click(sender As Object, e As EventArgs) Handles btn_WriteWaterflowConfigurationIntoModuleRAM.Click

        ' Index 0 holds hub channel 1 and index 1 hub channel 2; the defaults set below,
        ' "00000000" and 0, are sent when a hub tab holds no extension module.
        Dim lstr_ReadFSP101(1) As String
        Dim llng_ReadFSP055(1) As Long
        Dim i As Integer
        Dim j As Integer

        lstr_ReadFSP101(0) = "00000000"
        lstr_ReadFSP101(1) = "00000000"
        llng_ReadFSP055(0) = 0
        llng_ReadFSP055(1) = 0

        For i = 1 To 2
            ' i selects the tab keyed "tabpg_SPIHubCH1" or "tabpg_SPIHubCH2"; that key must exist,
            ' because IndexOfKey returns -1 for a missing key and the TabPages indexer then throws
            ' ArgumentOutOfRangeException.
            j = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & i.ToString)
            ' Only controls placed directly on the tab page are searched; if a page holds more
            ' than one extension module, the last one found overwrites the values of the earlier
            ' ones.
            For Each cur_SPI_IO_Extension_Module_00_00 As uc_SPI_IO_Extension_Module_00_00 In _
                    tabctl_FunctionalityCollection.TabPages(j).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()
                If TypeOf cur_SPI_IO_Extension_Module_00_00 Is uc_SPI_IO_Extension_Module_00_00 Then
                    ' Both registers take their hub-specific part from the same module instance,
                    ' stored at position i - 1.
                    lstr_ReadFSP101(i - 1) = cur_SPI_IO_Extension_Module_00_00.fsGenerateFSP101Content
                    llng_ReadFSP055(i - 1) = cur_SPI_IO_Extension_Module_00_00.flGenerateFSP055Content
                End If
            Next
        Next

        ' Higher channel comes first: hub 2 thresholds, hub 1 thresholds, then the minimum pulse
        ' spacing of control 02 before control 01.
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP101_WaterFlowThresholds", _
                                          lstr_ReadFSP101(1) & _
                                          lstr_ReadFSP101(0) & _
                                          WaterMeasurementControl02.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us & _
                                          WaterMeasurementControl01.f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us)

        ' Same high-to-low order for FSP055: the two hub values (width 2), the two flow meter
        ' types (width 1, control 02 first), then the constant fields 6, 100 and 101 (width 2
        ' each).
        mod_Events_WriteIntoUSBSendBuffer("WR", _
                                          strctModulePosition.iUSINr, _
                                          strctModulePosition.iModuleNr, _
                                          "FSP055_WaterFlowMeassurement", _
                                          mod_Convert_LongToHexString(llng_ReadFSP055(1), 2) & _
                                          mod_Convert_LongToHexString(llng_ReadFSP055(0), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl02.piWaterFlowMeterType), 1) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(WaterMeasurementControl01.piWaterFlowMeterType), 1) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(6), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(100), 2) & _
                                          mod_Convert_LongToHexString(Convert.ToInt64(101), 2))

    End Sub

    ''' <summary>
    ''' Sets the channel names offered by the data logger user control. DataLogger_RecordData
    ''' chooses registers by substrings of these names, so renaming an entry, for example dropping
    ''' "supply" or "Comp. CH", changes which register is read for it.
    ''' </summary>
    Private Sub DataLogger_Init()
        Dim llst_Buffer As New List(Of String)


        ' Clear on a new list has no effect; the list is assigned as a whole below, so the order
        ' of the Add calls is the order of the entries.
        llst_Buffer.Clear()
        ' "Disabled" contains none of the matched substrings, so a channel set to it never queues
        ' a read.
        llst_Buffer.Add("Disabled")
        llst_Buffer.Add("Temperature environment")
        llst_Buffer.Add("Temperature regulator")
        llst_Buffer.Add("Temperature FPGA")
        llst_Buffer.Add("+1,2V supply")
        llst_Buffer.Add("+2,5V supply")
        llst_Buffer.Add("+3,3V supply")
        llst_Buffer.Add("+5,0V supply")
        llst_Buffer.Add("+12,0V supply")
        llst_Buffer.Add("-12,0V supply")
        ' Contains "supply", so it is read through FSP050 like the other supply voltages.
        llst_Buffer.Add("+2,75 supply (Vref)")
        llst_Buffer.Add("Comp. CH1 raw value")
        llst_Buffer.Add("Comp. CH1 filtered value")
        llst_Buffer.Add("Comp. CH1 tresh. value pos.")
        llst_Buffer.Add("Comp. CH1 tresh. value neg.")
        llst_Buffer.Add("Comp. CH2 raw value")
        llst_Buffer.Add("Comp. CH2 filtered value")
        llst_Buffer.Add("Comp. CH2 tresh. value pos.")
        llst_Buffer.Add("Comp. CH2 tresh. value neg.")
        llst_Buffer.Add("Comp. CH3 raw value")
        llst_Buffer.Add("Comp. CH3 filtered value")
        llst_Buffer.Add("Comp. CH3 tresh. value pos.")
        llst_Buffer.Add("Comp. CH3 tresh. value neg.")
        llst_Buffer.Add("Comp. CH4 raw value")
        llst_Buffer.Add("Comp. CH4 filtered value")
        llst_Buffer.Add("Comp. CH4 tresh. value pos.")
        llst_Buffer.Add("Comp. CH4 tresh. value neg.")
        llst_Buffer.Add("Comp. CH5 raw value")
        llst_Buffer.Add("Comp. CH5 filtered value")
        llst_Buffer.Add("Comp. CH5 tresh. value pos.")
        ' Controller entries use "Controller1" and "Controller2" without a space, which is the
        ' exact substring the recorder tests.
        llst_Buffer.Add("Controller1 SetValue")
        llst_Buffer.Add("Controller1 ActualValue")
        llst_Buffer.Add("Controller1 SetValueDeviation")
        llst_Buffer.Add("Controller1 P_Output")
        llst_Buffer.Add("Controller1 I_Output")
        llst_Buffer.Add("Controller1 PI_Output")
        llst_Buffer.Add("Controller2 SetValue")
        llst_Buffer.Add("Controller2 ActualValue")
        llst_Buffer.Add("Controller2 SetValueDeviation")
        llst_Buffer.Add("Controller2 P_Output")
        llst_Buffer.Add("Controller2 I_Output")
        llst_Buffer.Add("Controller2 PI_Output")
        ' Adder entries are matched by "Adder1" and "Adder2" and read through the register of the
        ' controller with the same number.
        llst_Buffer.Add("Adder1Summand1")
        llst_Buffer.Add("Adder1Summand2")
        llst_Buffer.Add("Adder1SumOut")
        llst_Buffer.Add("Adder2Summand1")
        llst_Buffer.Add("Adder2Summand2")
        llst_Buffer.Add("Adder2SumOut")
        ' Both water-flow channels are matched by "Waterflow" and map to FSP100.
        llst_Buffer.Add("Waterflow 1")
        llst_Buffer.Add("Waterflow 2")

        ' Assigns the list reference to the user control; a fresh list is built on each call.
        UserControl_DataLogger.plstDataLoggerEntrys = llst_Buffer

    End Sub


    ''' <summary>
    ''' Queues one read request per data-logger slot owned by this form, picking the register from
    ''' the slot's current channel name. It only queues "RD" commands with an empty payload; the
    ''' answers are handled elsewhere. Each matching slot queues its own request, so two supply
    ''' channels on this form queue FSP050 twice per call.
    ''' </summary>
    Private Sub DataLogger_RecordData(sender As Object, e As EventArgs)
        Dim i As Integer

        ' Nothing is queued unless both global flags are set: capture running and device open.
        If bDataLoggerCapturesData Then
            If bFT_DeviceOpen Then
                ' Slots 1 to 20 are scanned; index 0 of FriendGlobal_strctDataLogger is not
                ' visited by this loop.
                For i = 1 To 20
                    ' A slot belongs to this form when it is in use and its owner text is
                    ' contained in Me.Name, not only when the two are equal.
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse And _
                       Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        ' The ElseIf chain takes the first substring that matches, so the branch
                        ' order matters for names that contain more than one key; each name from
                        ' DataLogger_Init fits exactly one branch.
                        If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                              strctModulePosition.iUSINr, _
                                                              strctModulePosition.iModuleNr, _
                                                              "FSP050_SupplyMonitoring", "")

                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Comp. CH") Then
                            ' Comparator channels need two reads, the potentiometer values
                            ' (FSP051) and the comparator values (FSP052), queued in that order.
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                              strctModulePosition.iUSINr, _
                                                              strctModulePosition.iModuleNr, _
                                                              "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                              strctModulePosition.iUSINr, _
                                                              strctModulePosition.iModuleNr, _
                                                              "FSP052_ComparatorValues", "")

                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Temperature") Then
                            ' All three temperature entries share FSP053.
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                                              strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP053_ModuleTemperatures", "")


                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller3") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                              strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP069_Controller_3_Values", "")

                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller1") Or _
                               FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Adder1") Then
                            ' Controller 1 and adder 1 values come from the same register, FSP079.
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                              strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP079_Controller_1_Values", "")

                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller2") Or _
                               FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Adder2") Then
                            ' Likewise controller 2 and adder 2 share FSP089.
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                              strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP089_Controller_2_Values", "")

                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Waterflow") Then
                            ' Both water flow channels share FSP100.
                            mod_Events_WriteIntoUSBSendBuffer("RD", _
                                              strctModulePosition.iUSINr, _
                                      strctModulePosition.iModuleNr, _
                                      "FSP100_WaterFlowValues", "")
                        End If

                    End If
                Next
            End If
        End If

    End Sub

End Class
End Namespace
